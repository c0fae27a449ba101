' Opens, hides, refreshes and disposes the program's MDI child forms by matching a global
' form-name string. It also turns the integer garment type into the form names, labels and folder
' paths that other code uses. ShowForm reads gsFormFlag, may rewrite it to "frmDesigner" or to a
' garment screen, shows that form inside frmMain, and then refreshes whatever the flag names by
' then, so HideForm, RefreshForms and UnloadForms all follow the same flag. ChangeGarmentType and
' OpenPatterns take the usual path: they derive the flag from giGarmentType through
' GetFormNameForCreateStyle and then call ShowForm. UnloadPrevFormLoaded works from
' gsPrevFormLoadedFlag instead, and KillTempFiles removes scratch files under the Contents folder
' of gsSystemPath.
Imports System.IO

Module modStartUp

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Shows specified form flag
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 	11/18/2004  Created
    '''    6/4/2007    Add support for Jumpsuits
    ''' </history>
    ''' --------------------------------------------------------------------------------
    Friend Sub ShowForm()

        ' Every branch sets MdiParent before Show, so each child opens inside frmMain. An
        ' exception in any branch skips SetToolTips and RefreshForms and goes to GeneralError, so
        ' the caller never sees it.
        Try

            ' Cleared on every show. HideForm sets this flag True for garment screens and the
            ' designer, and clearing it here keeps that value from outliving the form that is
            ' shown again.
            gbHideForm = False

            ' Matching is exact text against gsFormFlag. A name not listed here, including an
            ' empty flag, does not do nothing: it falls into Case Else and opens a garment screen
            ' or the designer.
            Select Case gsFormFlag

                Case "frmUnits"
                    ' frmUnits is the only listed form shown in Normal state rather than
                    ' maximized. frmStyleName, frmSave and frmReprint set no window state at all
                    ' and keep whatever state they already have.
                    frmUnits.MdiParent = frmMain
                    frmUnits.WindowState = FormWindowState.Normal
                    frmUnits.Show()


                Case "frmWelcome"                               'this is the launch screen
                    frmWelcome.MdiParent = frmMain
                    frmWelcome.WindowState = FormWindowState.Maximized
                    frmWelcome.Show()

                Case "frmSettings"
                    frmSettings.MdiParent = frmMain
                    frmSettings.WindowState = FormWindowState.Maximized
                    frmSettings.Show()

                Case "frmMeasure"
                    frmMeasure.MdiParent = frmMain
                    frmMeasure.WindowState = FormWindowState.Maximized
                    frmMeasure.Show()

                Case "frmClients"
                    frmClients.MdiParent = frmMain
                    frmClients.WindowState = FormWindowState.Maximized
                    frmClients.Show()

                Case "frmReport"
                    frmReport.MdiParent = frmMain
                    frmReport.WindowState = FormWindowState.Maximized
                    frmReport.Show()

                Case "frmDefaults"
                    frmDefaults.MdiParent = frmMain
                    frmDefaults.WindowState = FormWindowState.Maximized
                    frmDefaults.Show()

                Case "frmStyleName"
                    frmStyleName.MdiParent = frmMain
                    frmStyleName.Show()

                Case "frmSave"
                    frmSave.MdiParent = frmMain
                    frmSave.Show()

                Case "frmFullScreen"
                    frmFullScreen.MdiParent = frmMain
                    frmFullScreen.WindowState = FormWindowState.Maximized
                    frmFullScreen.Show()

                Case "frmGuideSheet"
                    frmGuideSheet.MdiParent = frmMain
                    frmGuideSheet.WindowState = FormWindowState.Maximized
                    frmGuideSheet.Show()

                Case "frmReprint"
                    frmReprint.MdiParent = frmMain
                    frmReprint.Show()

                Case "frmCatalog"
                    'catalogs only use the two views
                    gsDrawFrontCAD = frmCatalog.CAD2
                    gsDrawBackCAD = frmCatalog.CAD3
                    ' Both view globals point at this form's CAD2 and CAD3 before Show, so
                    ' anything that runs while the form first loads already finds them set.
                    ' gActiveCAD keeps its previous value on this route.
                    frmCatalog.MdiParent = frmMain
                    frmCatalog.WindowState = FormWindowState.Maximized
                    frmCatalog.Show()

                Case "frmWildStyles"
                    'ditto wild styles
                    gsDrawFrontCAD = frmWildStyles.CAD2
                    gsDrawBackCAD = frmWildStyles.CAD3
                    frmWildStyles.MdiParent = frmMain
                    frmWildStyles.WindowState = FormWindowState.Maximized
                    frmWildStyles.Show()

                Case "frmPrint"
                    'print all active views
                    gActiveCAD = frmPrint.CADAll
                    gsDrawFrontCAD = frmPrint.CAD2
                    gsDrawBackCAD = frmPrint.CAD3
                    ' CAD2 and CAD3 are global names too. LoadFormControlArrays copies them into
                    ' gsDrawFrontCAD and gsDrawBackCAD, so pointing them at the print form's
                    ' controls carries over into that later copy unless something reassigns them
                    ' first.
                    CAD2 = frmPrint.CAD2
                    CAD3 = frmPrint.CAD3

                    frmPrint.MdiParent = frmMain
                    frmPrint.WindowState = FormWindowState.Maximized
                    frmPrint.Show()

                Case "frmSlopers"
                    ' The designer opens only when InterfaceStyle is 0 and neither
                    ' gbOpenFromDesigner nor gbLoadStyle is set. Because And does not
                    ' short-circuit, all three tests are evaluated. Otherwise the dedicated
                    ' garment screen opens. On either route giGarmentType is set before anything
                    ' is shown. The flag is also rewritten, so RefreshForms at the end and any
                    ' later HideForm or UnloadForms call act on the form that actually opened.
                    If udtGlobal.InterfaceStyle = 0 And gbOpenFromDesigner = False And gbLoadStyle = False Then
                        gsFormFlag = "frmDesigner"
                        giGarmentType = GarmentType.FitGarments
                        ' udtDefault.GarmentType is updated only on the designer route. The
                        ' garment-screen route in the Else branch leaves it unchanged.
                        udtDefault.GarmentType = GarmentType.FitGarments
                        ' Each designer branch chooses the component to start on: Torso for every
                        ' garment type except pants.
                        giComponentFlag = Components.Torso
                        frmDesigner.MdiParent = frmMain
                        frmDesigner.WindowState = FormWindowState.Maximized
                        frmDesigner.Show()
                    Else
                        gsFormFlag = "frmSlopers"
                        giGarmentType = GarmentType.FitGarments
                        ' Must come after the giGarmentType assignment above.
                        ' LoadFormControlArrays picks its loader from that value, then resets
                        ' gActiveCAD, gsDrawFrontCAD and gsDrawBackCAD before the screen is shown.
                        LoadFormControlArrays()
                        frmSlopers.MdiParent = frmMain
                        frmSlopers.WindowState = FormWindowState.Maximized
                        frmSlopers.Show()
                    End If

                Case "frmShirts"
                    If udtGlobal.InterfaceStyle = 0 And gbOpenFromDesigner = False And gbLoadStyle = False Then
                        gsFormFlag = "frmDesigner"
                        giGarmentType = GarmentType.Shirts
                        udtDefault.GarmentType = GarmentType.Shirts
                        giComponentFlag = Components.Torso
                        frmDesigner.MdiParent = frmMain
                        frmDesigner.WindowState = FormWindowState.Maximized
                        frmDesigner.Show()
                    Else
                        gsFormFlag = "frmShirts"
                        giGarmentType = GarmentType.Shirts
                        LoadFormControlArrays()
                        frmShirts.MdiParent = frmMain
                        frmShirts.WindowState = FormWindowState.Maximized
                        frmShirts.Show()
                    End If

                Case "frmJackets"
                    If udtGlobal.InterfaceStyle = 0 And gbOpenFromDesigner = False And gbLoadStyle = False Then
                        gsFormFlag = "frmDesigner"
                        giGarmentType = GarmentType.Jackets
                        udtDefault.GarmentType = GarmentType.Jackets
                        giComponentFlag = Components.Torso
                        frmDesigner.MdiParent = frmMain
                        frmDesigner.WindowState = FormWindowState.Maximized
                        frmDesigner.Show()
                    Else
                        gsFormFlag = "frmJackets"
                        giGarmentType = GarmentType.Jackets
                        LoadFormControlArrays()
                        frmJackets.MdiParent = frmMain
                        frmJackets.WindowState = FormWindowState.Maximized
                        frmJackets.Show()
                    End If

                Case "frmJumpsuits"
                    If udtGlobal.InterfaceStyle = 0 And gbOpenFromDesigner = False And gbLoadStyle = False Then
                        gsFormFlag = "frmDesigner"
                        giGarmentType = GarmentType.Jumpsuits
                        udtDefault.GarmentType = GarmentType.Jumpsuits
                        giComponentFlag = Components.Torso
                        frmDesigner.MdiParent = frmMain
                        frmDesigner.WindowState = FormWindowState.Maximized
                        frmDesigner.Show()
                    Else
                        gsFormFlag = "frmJumpsuits"
                        giGarmentType = GarmentType.Jumpsuits
                        LoadFormControlArrays()
                        frmJumpsuits.MdiParent = frmMain
                        frmJumpsuits.WindowState = FormWindowState.Maximized
                        frmJumpsuits.Show()
                    End If

                Case "frmPants"
                    If udtGlobal.InterfaceStyle = 0 And gbOpenFromDesigner = False And gbLoadStyle = False Then
                        gsFormFlag = "frmDesigner"
                        giGarmentType = GarmentType.Pants
                        udtDefault.GarmentType = GarmentType.Pants
                        ' Pants is the only designer route that starts on the Skirt component
                        ' rather than Torso.
                        giComponentFlag = Components.Skirt
                        frmDesigner.MdiParent = frmMain
                        frmDesigner.WindowState = FormWindowState.Maximized
                        frmDesigner.Show()
                    Else
                        gsFormFlag = "frmPants"
                        giGarmentType = GarmentType.Pants
                        LoadFormControlArrays()
                        frmPants.MdiParent = frmMain
                        frmPants.WindowState = FormWindowState.Maximized
                        frmPants.Show()
                    End If

                Case "frmAccessories"                               'accessories
                    If udtGlobal.InterfaceStyle = 0 And gbOpenFromDesigner = False And gbLoadStyle = False Then
                        gsFormFlag = "frmDesigner"
                        giGarmentType = GarmentType.Accessories
                        udtDefault.GarmentType = GarmentType.Accessories
                        giComponentFlag = Components.Torso
                        frmDesigner.MdiParent = frmMain
                        frmDesigner.WindowState = FormWindowState.Maximized
                        frmDesigner.Show()
                    Else
                        gsFormFlag = "frmAccessories"
                        giGarmentType = GarmentType.Accessories
                        LoadFormControlArrays()
                        frmAccessories.MdiParent = frmMain
                        frmAccessories.WindowState = FormWindowState.Maximized
                        frmAccessories.Show()
                    End If

                Case Else
                    ' Any other flag ends here, including "frmDesigner" itself and "frmHistoric",
                    ' which GetFormNameForCreateStyle can return. The two routes differ in type.
                    ' The designer opens as Shirts, while the fallback screen is frmSlopers with
                    ' FitGarments, and only the designer route changes udtDefault.
                    If udtGlobal.InterfaceStyle = 0 And gbOpenFromDesigner = False And gbLoadStyle = False Then
                        gsFormFlag = "frmDesigner"
                        giGarmentType = GarmentType.Shirts
                        udtDefault.GarmentType = GarmentType.Shirts
                        giComponentFlag = Components.Torso
                        frmDesigner.MdiParent = frmMain
                        frmDesigner.WindowState = FormWindowState.Maximized
                        frmDesigner.Show()
                    Else
                        gsFormFlag = "frmSlopers"
                        giGarmentType = GarmentType.FitGarments
                        LoadFormControlArrays()
                        frmSlopers.MdiParent = frmMain
                        frmSlopers.WindowState = FormWindowState.Maximized
                        frmSlopers.Show()
                    End If

            End Select

            ' Both calls run after the Select, so they act on the final value of gsFormFlag.
            ' RefreshForms matches only its own list, so a flag such as frmUnits or frmGuideSheet
            ' gets no refresh.
            SetToolTips()

            RefreshForms()

        Catch ex As Exception
            ' Reflection supplies the current method's name for GeneralError, so the report names
            ' ShowForm without a hard-coded string.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Loads necessary form control arrays
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 	11/18/2004  Created
    '''    10/6/2009   Customized for version 8
    ''' </history>
    ''' --------------------------------------------------------------------------------
    Friend Sub LoadFormControlArrays()

        Try

            ' Dispatches on the global giGarmentType, so callers must set it first. Invalid,
            ' Historic or any other value not listed runs no loader, but still resets the three
            ' view globals below.
            Select Case giGarmentType
                Case GarmentType.FitGarments
                    LoadSloperControlArrays()

                Case GarmentType.Shirts
                    LoadShirtControlArrays()

                Case GarmentType.Jackets
                    LoadJacketControlArrays()

                Case GarmentType.Jumpsuits
                    LoadJumpsuitControlArrays()

                Case GarmentType.Pants
                    LoadPantsControlArrays()

                Case GarmentType.Accessories
                    LoadAccessoriesControlArrays()

            End Select

            'initialize active views
            gActiveCAD = CAD1
            ' These copies run after the loader returns, so whatever CAD1, CAD2 and CAD3 hold at
            ' that point becomes gActiveCAD, gsDrawFrontCAD and gsDrawBackCAD.
            gsDrawFrontCAD = CAD2
            gsDrawBackCAD = CAD3
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Changes the garment type
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 	11/18/2004  Created
    '''    8/17/2006   Store measures on child form instead of parent
    '''    11/7/2006   Added support for 64-bit registry
    ''' </history>
    ''' --------------------------------------------------------------------------------
    Sub ChangeGarmentType()

        'reset defaults if changed to new garment type

        gbHideForm = False

        'Changed 9/13/2008 because if I don't, then when returning to a previous garment, all the dimensions are messed up
        'I suppose this would create 5 sets of custom measures, but if you change fits it is expected to change everything anyway
        UpdateConfigSettings()

        'load appropriate collections for garment type selected
        'they are destroyed whenever the user changes the garment type and reloaded
        SetInitialMeasurements()

        'unload previous forms loaded
        UnloadPrevFormLoaded()

        'set garment type form flag to customize form tools
        gsFormFlag = GetFormNameForCreateStyle()

        ' Runs last, and the order above matters. UpdateConfigSettings runs before
        ' SetInitialMeasurements reloads the measures. The previous form is disposed before a new
        ' one is shown. gsFormFlag is rebuilt from giGarmentType, which the caller must already
        ' have set to the new type, because nothing here changes it. This method has no error
        ' handler; ShowForm catches only errors raised inside it.
        ShowForm()

    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Resets defaults when user switches garment type
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 	11/18/2004  Created
    '''    8/5/2008    Revised
    ''' </history>
    ''' --------------------------------------------------------------------------------
    Friend Sub ResetDefaults()

        ' With Resume Next, each step still runs after an earlier one fails, so a missing or
        ' locked record does not stop the factory settings from loading. No error reaches the
        ' caller.
        On Error Resume Next

        'reset defaults
        'initialize all controls with factory settings
        If CheckforDesignDefaultsRecord() = True Then
            DeleteDefaultsRecord()     'erase user defaults db
        End If

        If CheckforTempDesignDefaultsRecord() = True Then          'erase temp-these will be reloaded based off of the defaults-customer is not meant to change default files
            DeleteTempDefaultsRecord()
        End If
        ' Factory design settings load only after the user record and the temp record are removed.
        ' The fit defaults below repeat the same check, delete and load sequence.
        LoadFactoryDesignDefaultSettings()                      'get factory preferences

        If CheckforFitDefaultsRecord() = True Then
            DeleteFitDefaultsRecord()     'erase user defaults db
        End If

        If CheckforTempFitDefaultsRecord() = True Then          'erase temp-these will be reloaded based off of the defaults-customer is not meant to change default files
            DeleteTempFitDefaultsRecord()
        End If
        LoadFactoryFitDefaultSettings()

        'now that all variables are set, load control data value lists

        'it is not appropriate to override applied settings with combo box load
        'it is appropriate to set initial combo box default value to match applied settings
        'for controls not contained in combo box load, must manually set its initial value
        Select Case giGarmentType
            ' Only five types have combo-box loaders here. Accessories, Historic and Invalid load
            ' none, although Accessories still gets the ease boxes below.
            Case GarmentType.FitGarments
                LoadSloperComboBoxes()

            Case GarmentType.Shirts
                LoadShirtComboBoxes()

            Case GarmentType.Jackets
                LoadJacketComboBoxes()

            Case GarmentType.Jumpsuits
                LoadJumpsuitComboBoxes()

            Case GarmentType.Pants
                LoadPantsComboBoxes()

        End Select

        'easing values are not kept track of on fit history for updates
        'therefore, they should always be displayed at initial default value
        If giGarmentType <> GarmentType.FitGarments Then
            ' Runs for every type except FitGarments, Accessories included, and always after the
            ' garment-specific loader.
            LoadEaseComboBoxes()
        End If

    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Returns flag that determines whether to display drop down button on menuitem
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 	4/3/2005  Created
    ''' </history>
    ''' --------------------------------------------------------------------------------
    Friend Function GetStyleScreenFlag() As Boolean
        ' Starts False, so the early Exit Function returns False. Only the six names listed reach
        ' the True assignment. frmAccessories and frmDesigner are not in the list, so both return
        ' False.
        GetStyleScreenFlag = False

        Select Case gsFormFlag
            Case "frmShirts", "frmJackets", "frmJumpsuits", "frmPants", "frmSlopers", "frmHistoric"
            Case Else
                Exit Function
        End Select

        GetStyleScreenFlag = True

    End Function

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Returns if previous form is garment type screen
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 	4/12/2005  Created
    ''' </history>
    ''' --------------------------------------------------------------------------------
    Friend Function GetPreviousStyleScreenFlag() As Boolean
        ' Uses the same six names as GetStyleScreenFlag, but tests gsPrevFormLoadedFlag, so the
        ' answer concerns the form that was open before the current one. For example, with
        ' "frmShirts" as the previous flag and "frmMeasure" as the current one, this returns True
        ' while GetStyleScreenFlag returns False.
        GetPreviousStyleScreenFlag = False

        Select Case gsPrevFormLoadedFlag
            Case "frmShirts", "frmJackets", "frmJumpsuits", "frmPants", "frmSlopers", "frmHistoric"
            Case Else
                Exit Function
        End Select

        GetPreviousStyleScreenFlag = True

    End Function

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Opens CAD pattern file
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 	4/3/2005  Created
    '''    3/22/2007   Added support for Wild Styles
    ''' </history>
    ''' --------------------------------------------------------------------------------
    Friend Sub OpenPatterns()

        Try
            ' The wait cursor is set on frmMain and restored in Finally, so it comes back even
            ' when a Load...Controls call throws.
            frmMain.Cursor = Cursors.WaitCursor

            'does prior failure occur that set last saved garment type?
            If giGarmentType = GarmentType.Invalid And gbOpenWithStyle = True Then
                ' Recovers only when the type is Invalid and the program was opened with a style.
                ' Otherwise an Invalid type stays Invalid: GetFormNameForCreateStyle returns
                ' "frmSlopers", no Case below matches, and no form is shown or loaded.
                giGarmentType = udtGlobal.LastSavedGarmentType
            End If

            ' The flag is set first because ShowForm reads it. In each case ShowForm runs before
            ' the matching Load...Controls call, so controls load after the form, or the designer
            ' if ShowForm reroutes, is already shown. Historic has no case here, so that type sets
            ' the flag and shows nothing.
            gsFormFlag = GetFormNameForCreateStyle()
            Select Case giGarmentType
                Case GarmentType.FitGarments
                    ShowForm()
                    LoadSloperControls()

                Case GarmentType.Shirts
                    ShowForm()
                    LoadShirtControls()

                Case GarmentType.Jackets
                    ShowForm()
                    LoadJacketControls()

                Case GarmentType.Jumpsuits
                    ShowForm()
                    LoadJumpsuitControls()

                Case GarmentType.Pants
                    ShowForm()
                    LoadPantControls()

                Case GarmentType.Accessories
                    ShowForm()
                    LoadAccessoriesControls()

            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally
            frmMain.Cursor = Cursors.Default
        End Try

    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Returns integer representing garment type for wild styles
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 	3/22/2006  Created
    ''' </history>
    ''' --------------------------------------------------------------------------------
    Friend Function GetGarmentTypeForWildStyles(ByVal sGarmentType As String) As Integer
        Dim iGarmentType As Integer = 0

        ' The text must match these literals, with the space in "Fit Garments" as GetGarmentType
        ' produces it. In Visual Basic, Nothing compares equal to String.Empty, so it also maps to
        ' Invalid. Any other text returns the initial 0.
        Select Case sGarmentType
            Case String.Empty
                iGarmentType = GarmentType.Invalid

            Case "Fit Garments"
                iGarmentType = GarmentType.FitGarments

            ' This function expects the plural "Shirts", "Jackets" and "Jumpsuits", while
            ' GetGarmentType returns singular labels for those types.
            Case "Shirts"
                iGarmentType = GarmentType.Shirts

            Case "Jackets"
                iGarmentType = GarmentType.Jackets

            Case "Jumpsuits"
                iGarmentType = GarmentType.Jumpsuits

            Case "Pants"
                iGarmentType = GarmentType.Pants

            Case "Accessories"
                iGarmentType = GarmentType.Accessories

        End Select

        Return iGarmentType

    End Function

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Returns string representing garment type "FitGarments"
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 	6/17/2005  Created
    ''' </history>
    ''' --------------------------------------------------------------------------------
    Friend Function GetGarmentTypeForDesignerMainStyles(ByVal iGarmentType As Integer) As String
        ' Returns the plural, space-free names. Any type outside the six listed, Historic and
        ' Invalid included, falls to "FitGarments", so Nothing is never returned. The output
        ' matches GetGarmentTypeForSave case for case.
        Dim sGarmentType As String = Nothing

        Select Case iGarmentType
            Case GarmentType.FitGarments
                sGarmentType = "FitGarments"

            Case GarmentType.Shirts
                sGarmentType = "Shirts"

            Case GarmentType.Jackets
                sGarmentType = "Jackets"

            Case GarmentType.Jumpsuits
                sGarmentType = "Jumpsuits"

            Case GarmentType.Pants
                sGarmentType = "Pants"

            Case GarmentType.Accessories
                sGarmentType = "Accessories"

            Case Else
                sGarmentType = "FitGarments"

        End Select

        Return sGarmentType

    End Function

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Returns string representing garment type "Shirt"
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 	3/30/2005  Created
    ''' </history>
    ''' --------------------------------------------------------------------------------
    Friend Function GetGarmentType(ByVal iGarmentType As Integer) As String
        ' Returns singular display labels, with a space in "Fit Garments", and includes a Historic
        ' case. For example, GarmentType.Accessories gives "Accessory" here but "Accessories" from
        ' GetGarmentTypeForSave. Invalid falls back to "Fit Garments".
        Dim sGarmentType As String = Nothing

        Select Case iGarmentType
            Case GarmentType.FitGarments
                sGarmentType = "Fit Garments"

            Case GarmentType.Shirts
                sGarmentType = "Shirt"

            Case GarmentType.Jackets
                sGarmentType = "Jacket"

            Case GarmentType.Jumpsuits
                sGarmentType = "Jumpsuit"

            Case GarmentType.Pants
                sGarmentType = "Pants"

            Case GarmentType.Accessories
                sGarmentType = "Accessory"

            Case GarmentType.Historic
                sGarmentType = "Historic"

            Case Else
                sGarmentType = "Fit Garments"

        End Select

        Return sGarmentType

    End Function

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Returns string representing garment type "Shirt"
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 	3/30/2005  Created
    ''' </history>
    ''' --------------------------------------------------------------------------------
    Friend Function GetGarmentTypeForDesigner(ByVal iGarmentType As Integer) As String
        ' Singular names without spaces, with two exceptions: FitGarments becomes "FitGarment" and
        ' Accessories stays plural as "Accessories". Historic has no case here and returns
        ' "FitGarment".
        Dim sGarmentType As String = Nothing

        Select Case iGarmentType
            Case GarmentType.FitGarments
                sGarmentType = "FitGarment"

            Case GarmentType.Shirts
                sGarmentType = "Shirt"

            Case GarmentType.Jackets
                sGarmentType = "Jacket"

            Case GarmentType.Jumpsuits
                sGarmentType = "Jumpsuit"

            Case GarmentType.Pants
                sGarmentType = "Pants"

            Case GarmentType.Accessories
                sGarmentType = "Accessories"

            Case Else
                sGarmentType = "FitGarment"

        End Select

        Return sGarmentType

    End Function

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Returns string representing garment type "Shirts"
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 	3/30/2005  Created
    ''' </history>
    ''' --------------------------------------------------------------------------------
    Friend Function GetGarmentTypeForSave(ByVal iGarmentType As Integer) As String
        ' Same mapping as GetGarmentTypeForDesignerMainStyles. For example, Historic or Invalid
        ' yields "FitGarments".
        Dim sGarmentType As String = Nothing

        Select Case iGarmentType
            Case GarmentType.FitGarments
                sGarmentType = "FitGarments"

            Case GarmentType.Shirts
                sGarmentType = "Shirts"

            Case GarmentType.Jackets
                sGarmentType = "Jackets"

            Case GarmentType.Jumpsuits
                sGarmentType = "Jumpsuits"

            Case GarmentType.Pants
                sGarmentType = "Pants"

            Case GarmentType.Accessories
                sGarmentType = "Accessories"

            Case Else
                sGarmentType = "FitGarments"

        End Select

        Return sGarmentType

    End Function

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Returns string representing garment type form flag
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 	3/30/2005  Created
    ''' </history>
    ''' --------------------------------------------------------------------------------
    Friend Function GetFormNameForCreateStyle() As String
        ' Reads the global giGarmentType rather than a parameter, and the result is assigned to
        ' gsFormFlag before ShowForm runs. Invalid or any value not listed maps to "frmSlopers".
        ' Historic maps to "frmHistoric", which ShowForm routes through its Case Else.
        Dim sFormName As String = Nothing

        Select Case giGarmentType
            Case GarmentType.FitGarments
                sFormName = "frmSlopers"

            Case GarmentType.Shirts
                sFormName = "frmShirts"

            Case GarmentType.Jackets
                sFormName = "frmJackets"

            Case GarmentType.Jumpsuits
                sFormName = "frmJumpsuits"

            Case GarmentType.Pants
                sFormName = "frmPants"

            Case GarmentType.Accessories
                sFormName = "frmAccessories"

            Case GarmentType.Historic
                sFormName = "frmHistoric"

            Case Else
                sFormName = "frmSlopers"

        End Select

        Return sFormName

    End Function

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Returns garment type string for use in Styles... folder
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 	11/8/2005  Created
    ''' </history>
    ''' --------------------------------------------------------------------------------
    Friend Function GetGarmentTypeForStyleName() As String
        ' Also reads giGarmentType. Uses an underscore in "Fit_Garment", singular names for the
        ' others and "Accessory" for accessories. Invalid falls back to "Fit_Garment".
        Dim sGarmentType As String = Nothing

        Select Case giGarmentType
            Case GarmentType.FitGarments
                sGarmentType = "Fit_Garment"

            Case GarmentType.Shirts
                sGarmentType = "Shirt"

            Case GarmentType.Jackets
                sGarmentType = "Jacket"

            Case GarmentType.Jumpsuits
                sGarmentType = "Jumpsuit"

            Case GarmentType.Pants
                sGarmentType = "Pants"
            Case GarmentType.Accessories
                sGarmentType = "Accessory"

            Case GarmentType.Historic
                sGarmentType = "Historic"

            Case Else
                sGarmentType = "Fit_Garment"

        End Select

        Return sGarmentType

    End Function

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Returns filepath for summaries for current garment type
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 	1/27/2006  Created
    ''' </history>
    ''' --------------------------------------------------------------------------------
    Friend Function GetFilePathForSummaries(ByVal iGarmentType As Integer) As String

        ' Every branch assigns the function name, so a path is always returned. The path is plain
        ' concatenation onto gsSystemPath, with no check that the folder exists. For example,
        ' GarmentType.Historic hits Case Else and gives gsSystemPath & "\Summaries\FitGarments".
        Select Case iGarmentType
            Case GarmentType.FitGarments           'Sloper
                GetFilePathForSummaries = gsSystemPath & "\Summaries\FitGarments"

            Case GarmentType.Shirts           'Shirts
                GetFilePathForSummaries = gsSystemPath & "\Summaries\Shirts"

            Case GarmentType.Jackets           'Jackets
                GetFilePathForSummaries = gsSystemPath & "\Summaries\Jackets"

            Case GarmentType.Jumpsuits           'Jumpsuits
                GetFilePathForSummaries = gsSystemPath & "\Summaries\Jumpsuits"

            Case GarmentType.Pants           'Pants
                GetFilePathForSummaries = gsSystemPath & "\Summaries\Pants"

            Case GarmentType.Accessories           'Accessories
                GetFilePathForSummaries = gsSystemPath & "\Summaries\Accessories"

            Case Else
                GetFilePathForSummaries = gsSystemPath & "\Summaries\FitGarments"

        End Select

    End Function

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Hides form specified by form flag
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 	8/18/2007  Created
    ''' </history>
    ''' --------------------------------------------------------------------------------
    Friend Sub HideForm()

        ' Hides without disposing, so the form keeps its state for the next Show. gbHideForm is
        ' set True only for the six garment screens and the designer, and ShowForm clears it
        ' again. Flags not listed, such as frmUnits, frmDefaults or frmGuideSheet, hide nothing.
        Select Case gsFormFlag

            Case "frmWelcome"               'this is the launch screen
                frmWelcome.Hide()

            Case "frmSettings"
                frmSettings.Hide()

            Case "frmClients"
                frmClients.Hide()

            Case "frmReport"
                frmReport.Hide()

            Case "frmMeasure"
                frmMeasure.Hide()

            Case "frmPrint"
                frmPrint.Hide()

            Case "frmSave"
                frmSave.Hide()

            Case "frmCatalog"
                frmCatalog.Hide()

            Case "frmWildStyles"
                frmWildStyles.Hide()

            Case "frmSlopers"
                frmSlopers.Hide()
                gbHideForm = True

            Case "frmShirts"
                frmShirts.Hide()
                gbHideForm = True

            Case "frmJackets"
                frmJackets.Hide()
                gbHideForm = True

            Case "frmJumpsuits"
                frmJumpsuits.Hide()
                gbHideForm = True

            Case "frmPants"
                frmPants.Hide()
                gbHideForm = True

            Case "frmAccessories"                               'accessories
                frmAccessories.Hide()
                gbHideForm = True

            Case "frmDesigner"
                frmDesigner.Hide()
                gbHideForm = True

        End Select

    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Refreshes form specified by form flag
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 	8/18/2007  Created
    ''' </history>
    ''' --------------------------------------------------------------------------------
    Friend Sub RefreshForms()

        ' Redraws only the form named by gsFormFlag. ShowForm calls this after any rerouting, so
        ' it refreshes frmDesigner when that is the form that opened.
        Select Case gsFormFlag

            Case "frmWelcome"               'this is the launch screen
                frmWelcome.Refresh()

            Case "frmSettings"
                frmSettings.Refresh()

            Case "frmClients"
                frmClients.Refresh()

            Case "frmReport"
                frmReport.Refresh()

            Case "frmMeasure"
                frmMeasure.Refresh()

            Case "frmPrint"
                frmPrint.Refresh()

            Case "frmSave"
                frmSave.Refresh()

            Case "frmCatalog"
                frmCatalog.Refresh()

            Case "frmWildStyles"
                frmWildStyles.Refresh()

            Case "frmSlopers"
                frmSlopers.Refresh()

            Case "frmShirts"
                frmShirts.Refresh()

            Case "frmJackets"
                frmJackets.Refresh()

            Case "frmJumpsuits"
                frmJumpsuits.Refresh()

            Case "frmPants"
                frmPants.Refresh()

            Case "frmAccessories"                               'accessories
                frmAccessories.Refresh()

            Case "frmDesigner"
                frmDesigner.Refresh()

        End Select

    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Unloads Previous Form Loaded
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 	5/4/2005   Created
    ''' </history>
    ''' --------------------------------------------------------------------------------
    Friend Sub UnloadPrevFormLoaded()

        ' Keyed on gsPrevFormLoadedFlag, not the current flag, so ChangeGarmentType can drop the
        ' previous screen before showing the new one. Forms not listed, such as frmReport,
        ' frmUnits or frmGuideSheet, are not disposed.
        Select Case gsPrevFormLoadedFlag

            Case "frmWelcome"               'this is the launch screen
                frmWelcome.Dispose()

            Case "frmClients"
                frmClients.Dispose()

            Case "frmSettings"
                frmSettings.Dispose()

            Case "frmMeasure"
                frmMeasure.Dispose()

            Case "frmPrint"
                frmPrint.Dispose()

            Case "frmSave"
                frmSave.Dispose()

            Case "frmCatalog"
                frmCatalog.Dispose()

            Case "frmWildStyles"
                frmWildStyles.Dispose()

            Case "frmSlopers"
                frmSlopers.Dispose()

            Case "frmShirts"
                frmShirts.Dispose()

            Case "frmJackets"
                frmJackets.Dispose()

            Case "frmJumpsuits"
                frmJumpsuits.Dispose()

            Case "frmPants"
                frmPants.Dispose()

            Case "frmAccessories"                               'accessories
                frmAccessories.Dispose()

            Case "frmDesigner"                              'designer
                frmDesigner.Dispose()

        End Select

    End Sub


    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Unloads forms
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 	6/4/2007  Created
    ''' </history>
    ''' --------------------------------------------------------------------------------
    Friend Sub UnloadForms()

        ' Runs before anything is disposed, and only when the previous form was frmMeasure, so
        ' measurements are reloaded after that screen is left.
        If gsPrevFormLoadedFlag = "frmMeasure" Then
            SetInitialMeasurements()
        End If

        ' Disposes the form named by the current flag. Forms missing from this list, such as
        ' frmReport, are left as they are.
        Select Case gsFormFlag

            Case "frmWelcome"               'this is the launch screen

                'unload the rest
                frmWelcome.Dispose()

            Case "frmClients"               'clients

                'unload the rest
                frmClients.Dispose()

            Case "frmSettings"              'settings

                'unload the rest
                frmSettings.Dispose()

            Case "frmMeasure"               'measure

                'unload the rest
                frmMeasure.Dispose()

            Case "frmPrint"              'printbook

                'unload the rest
                frmPrint.Dispose()

            Case "frmSave"              'save rules

                'unload the rest
                frmSave.Dispose()

            Case "frmCatalog"       'catalog
                'unload the rest
                frmCatalog.Dispose()

            Case "frmWildStyles"       'wild styles
                'unload the rest
                frmWildStyles.Dispose()

            Case "frmSlopers"                   'sloper
                'unload the rest
                frmSlopers.Dispose()

            Case "frmShirts"                'shirt
                'unload the rest
                frmShirts.Dispose()

            Case "frmJackets"               'jacket
                'unload the rest
                frmJackets.Dispose()

            Case "frmJumpsuits"               'jumpsuit
                'unload the rest
                frmJumpsuits.Dispose()

            Case "frmPants"                 'pant
                'unload the rest
                frmPants.Dispose()

            Case "frmAccessories"           'accessories
                'unload the rest
                frmAccessories.Dispose()

            Case "frmDesigner"           'designer
                'unload the rest
                frmDesigner.Dispose()

        End Select

        ' Set whether or not a case above matched, so a later ShowForm with no new flag opens the
        ' welcome screen.
        gsFormFlag = "frmWelcome"       'welcome form

    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Kills temporary laser and html files
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 	11/18/2004  Created
    ''' </history>
    ''' --------------------------------------------------------------------------------
    Friend Sub KillTempFiles()

        ' Each file is deleted only if it exists and FileInUse reports it free. A file still in
        ' use is skipped without notice and stays for a later call. An exception from Kill stops
        ' the remaining deletions and goes to GeneralError.
        Try

            Dim sFile As String = Nothing
            ' Ends with a backslash, so the names below are appended directly, for example
            ' sContentsPath & "HTML\Glossary.htm".
            Dim sContentsPath As String = gsSystemPath & "\Contents\"

            'updates patterns from original file if tool/mode is changed
            sFile = sContentsPath & "torso.las"
            ' Kill raises an error for a missing file, so the Exists test keeps an absent file
            ' from ending the whole cleanup.
            If System.IO.File.Exists(sFile) = True And FileInUse(sFile) = False Then Kill(sFile)

            sFile = sContentsPath & "collar.las"
            If System.IO.File.Exists(sFile) = True And FileInUse(sFile) = False Then Kill(sFile)

            sFile = sContentsPath & "sleeve.las"
            If System.IO.File.Exists(sFile) = True And FileInUse(sFile) = False Then Kill(sFile)

            sFile = sContentsPath & "lower.las"
            If System.IO.File.Exists(sFile) = True And FileInUse(sFile) = False Then Kill(sFile)

            sFile = sContentsPath & "pocket.las"
            If System.IO.File.Exists(sFile) = True And FileInUse(sFile) = False Then Kill(sFile)

            sFile = sContentsPath & "facing.las"
            If System.IO.File.Exists(sFile) = True And FileInUse(sFile) = False Then Kill(sFile)

            sFile = sContentsPath & "patterns.las"
            If System.IO.File.Exists(sFile) = True And FileInUse(sFile) = False Then Kill(sFile)

            'temp file with all views for updating purposes-particularly for alterations
            sFile = sContentsPath & "temp.las"
            If System.IO.File.Exists(sFile) = True And FileInUse(sFile) = False Then Kill(sFile)

            'obsolete
            sFile = sContentsPath & "HTML\Summary.htm"
            If System.IO.File.Exists(sFile) = True And FileInUse(sFile) = False Then Kill(sFile)

            'obsolete
            sFile = sContentsPath & "HTML\GuideSheet.htm"
            If System.IO.File.Exists(sFile) = True And FileInUse(sFile) = False Then Kill(sFile)

            sFile = sContentsPath & "HTML\Glossary.htm"
            If System.IO.File.Exists(sFile) = True And FileInUse(sFile) = False Then Kill(sFile)

            'image files used for printing and paper folding guidesheet only
            If gsFormFlag <> "frmPrint" And gsFormFlag <> "frmGuideSheet" Then

                ' Skipped while gsFormFlag is frmPrint or frmGuideSheet, which leaves
                ' Temp_Front.png and Temp_Back.png for those screens. The folder is the same as
                ' sContentsPath & "Images\".
                sFile = gsSystemPath & "\Contents\Images\Temp_Front.png"
                If System.IO.File.Exists(sFile) = True And FileInUse(sFile) = False Then Kill(sFile)
                sFile = gsSystemPath & "\Contents\Images\Temp_Back.png"
                If System.IO.File.Exists(sFile) = True And FileInUse(sFile) = False Then Kill(sFile)

            End If


            'temp undo repository in case of a crash
            If gbReleaseMode = True Then
                ' Runs only when gbReleaseMode is True. The loop covers indices 0 through 25,
                ' which is 26 files from TempUndo0.las to TempUndo25.las. Any higher-numbered file
                ' is left in place.
                For i As Integer = 0 To 25
                    sFile = sContentsPath & "Undo\TempUndo" & i & ".las"
                    If System.IO.File.Exists(sFile) = True And FileInUse(sFile) = False Then Kill(sFile)
                Next i
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Returns string representing garment type for pattern directory
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 	3/5/2007 Created
    ''' </history>
    ''' --------------------------------------------------------------------------------
    Friend Function GetGarmentTypeForPatterns(ByVal iGarmentType As Integer) As String

        ' Same shape as GetFilePathForSummaries, but under "\Patterns\". Every branch assigns a
        ' path, and Historic or Invalid fall back to the FitGarments folder.
        Select Case iGarmentType
            Case GarmentType.FitGarments      'Sloper
                GetGarmentTypeForPatterns = gsSystemPath & "\Patterns\FitGarments"      'Sloper

            Case GarmentType.Shirts
                GetGarmentTypeForPatterns = gsSystemPath & "\Patterns\Shirts"           'Shirts

            Case GarmentType.Jackets
                GetGarmentTypeForPatterns = gsSystemPath & "\Patterns\Jackets"           'Jackets

            Case GarmentType.Jumpsuits
                GetGarmentTypeForPatterns = gsSystemPath & "\Patterns\Jumpsuits"           'Jumpsuits

            Case GarmentType.Pants
                GetGarmentTypeForPatterns = gsSystemPath & "\Patterns\Pants"           'Pants

            Case GarmentType.Accessories
                GetGarmentTypeForPatterns = gsSystemPath & "\Patterns\Accessories"              'Accessories

            Case Else
                GetGarmentTypeForPatterns = gsSystemPath & "\Patterns\FitGarments"         'Sloper

        End Select

    End Function

End Module
