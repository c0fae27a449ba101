Public Class frmSave

    Private iResponse As Integer
    Private sMsg As String
    Private lWidth As Long
    Private lHeight As Long
    ''' <summary>
    ''' Set False only in the Finally of Load, so the CheckedChanged and SelectedIndexChanged
    ''' handlers do no work while Load sets the check boxes, even if Load fails.
    ''' </summary>
    Private bIsLoading As Boolean = True
    Private bFlipPatterns As Boolean = False
    Private bStyleSaved As Boolean = False
    Private sImageName As String

    Private Sub frmSave_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            gsFormFlag = Me.Name
            gsHelpFlag = Me.Name

            Me.Cursor = Cursors.WaitCursor

            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            ' Set before the loaders below run, so the shared drawing globals point at this form's
            ' controls.
            gActiveCAD = CADAll

            gsDrawFrontCAD = CAD2
            gsDrawBackCAD = CAD3

            'load save arrays for summaries
            Call LoadSaveArrays()

            'load drawing symbols
            Call LoadDrawingSymbolFiles()

            'load the style list box with styles from the database
            Call LoadStyleNameListBox()

            'default to style not saved
            gbStyleSaved = False

            'set save style button to enabled
            btnSave.Enabled = True

            'set the style active flag
            udtStyle.StyleActive = True

            'initialize screen
            chkSloper.Checked = udtGlobal.ShowSloper
            udtStyle.StyleName = String.Empty
            txtStyleName.Text = String.Empty
            lstStyles.SelectedIndex = -1

            'set the garment type if not indicated
            If giGarmentType = GarmentType.None Then
                ' A style with no garment type is treated as a collar.
                giGarmentType = GarmentType.Collar
            End If

            'set accessory flags to false
            gbTorsoFile = False
            gbCollarFile = False
            gbSleeveFile = False
            gbPocketFile = False
            gbLowerFile = False
            gbFacingFile = False

            '********* set text property to thinner line
            CADAll.SetTextHeight(-1, udtText.TextHeight)

            'set the text property to a thinner line on the accessories
            CADTorso.SetTextHeight(-1, udtText.TextHeight)
            CADCollar.SetTextHeight(-1, udtText.TextHeight)
            CADSleeve.SetTextHeight(-1, udtText.TextHeight)
            CADLower.SetTextHeight(-1, udtText.TextHeight)
            CADPocket.SetTextHeight(-1, udtText.TextHeight)
            CADFacing.SetTextHeight(-1, udtText.TextHeight)

            '*********** turn off construction points
            CADAll.SetConstructionPoint(False)
            CADAll.SetHandlePoint(False)
            CADAll.SetAutoFocus(False)
            CADAll.ShowScrollBars(False)
            CADAll.SetPreviewMode(True)

            'turn on sloper
            chkSloper.Checked = udtGlobal.ShowSloper

            'show print color square
            chkSquare.Checked = udtGlobal.PrintSquare

            'set the garment type
            Select Case giGarmentType
                ' Accessories and collars never print the overlay, whatever the saved setting.
                Case GarmentType.Accessory, GarmentType.Collar
                    chkSloper.Enabled = False
                    chkSloper.Checked = False
            End Select

            Call CreatePatternFiles()
            Call OpenStyle()

            ' The square is added after OpenStyle, which replaces the drawing.
            If chkSquare.Checked Then PrintRectangle()

            'create tech dates
            If gbRetailMode Then
                Call SaveTempTechDrawings()
            End If

            'enable the sleeve, collar etc. for summaries for look books
            If giGarmentType = GarmentType.Accessory Then Call EnableAccessoriesForSummary()

            'display the summaries
            Call DisplaySummaries(1)

            'set zoom
            CADAll.DelayZoomAllTool(10)
            CAD2.DelayZoomAllTool(10)
            CAD3.DelayZoomAllTool(10)

            'set patterns tab to selected tab
            tabAll.SelectedTabPage = tabAll.TabPages(0)

            txtStyleName.Focus()

        Catch ex As Exception
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod().Name()
            Call GeneralError(s, ex)
        Finally
            'change cursor
            Me.Cursor = Cursors.Default
            ' The cursors are reset and loading is cleared even when Load fails.
            frmMain.Cursor = Cursors.Default
            'set loading flag
            bIsLoading = False
        End Try

    End Sub
    Private Sub frmSave_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        'set the zoom
        CADAll.DelayZoomAllTool(10)
        CAD2.DelayZoomAllTool(10)
        CAD3.DelayZoomAllTool(10)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.ItemClick
        Dim bStyleExists As Boolean
        ' Built before the Try, with a trailing backslash so file names can be appended.
        Dim sPath As String = GetFilePathForSummaries(giGarmentType) + "\"

        Try

            'process events
            System.Windows.Forms.Application.DoEvents()

            'zoom cadcontrol for screen TIN topview
            CAD2.ZoomAllTool()
            CAD3.ZoomAllTool()

            'save style in database for retail customers
            If gbRetailMode Then
                'Clean up events
                System.Windows.Forms.Application.DoEvents()

                udtStyle.DateEntered = Today.ToShortDateString

                'check to see if a style name has been entered
                If txtStyleName.Text = String.Empty Then
                    sMsg = "Please enter a style name."
                    CustomBox(sMsg, 1)
                    Exit Sub
                Else
                    ' Spaces become underscores because the name is also the file name of the
                    ' exported summaries, e.g. "Summer Dress" is saved as "Summer_Dress.docx" and
                    ' "Summer_Dress.pdf".
                    udtStyle.StyleName = Replace(txtStyleName.Text, " ", "_")
                    ' An empty description box leaves the previous ShortDesc in place.
                    If txtShortDesc.Text <> String.Empty Then udtStyle.ShortDesc = txtShortDesc.Text
                End If

                'check to see if a style name record already exists
                If CheckForStyleRecord() Then
                    bStyleExists = True
                    sMsg = "A style with this name already exists. Do you wish to replace the existing style?"
                    iResponse = CustomBox(sMsg, 2)
                    ' A response of 1 leaves without saving; any other response replaces the
                    ' existing record.
                    If iResponse = 1 Then Exit Sub
                End If

                'change cursor
                Me.Cursor = Cursors.WaitCursor

                'set print sloper flag
                udtGlobal.ShowSloper = chkSloper.Checked

                'save last saved garment type
                udtGlobal.LastSavedGarmentType = giGarmentType
                DisplaySummaries(1)

                'find summaries and save cd summaries
                'call the display measurements or display garment functions
                CreatePatternFiles()

                'call the open style function
                OpenStyle()

                'call the prepare patterns for print function to flip them
                If bFlipPatterns Then
                    Call FlipVerticalForPrint()
                End If

                If chkSquare.Checked Then PrintRectangle()

                'save all of the patterns for printing
                SavePatterns()

                'save on the design
                If bStyleExists Then
                    ' bStyleExists picks update over insert, so a replaced style keeps one record.
                    UpdateStyleRecord()
                Else
                    SaveStyleRecord()
                End If

                Call UpdateSELastSavedFile(udtStyle.StyleName)

                'call tech dates design for retail
                If gbRetailMode Then Call SaveStyleTechDrawings()

                'export output to file
                rtfSummary.SaveDocument(sPath + udtStyle.StyleName + ".docx", DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
                rtfSummary.ExportToPdf(sPath + udtStyle.StyleName + ".pdf")

                ' The form is disposed before the next screen is shown.
                Me.Dispose()
                frmSaveNext.Show()
            End If

            'set style saved flag
            bStyleSaved = True

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod().Name()
            Call GeneralError(s, ex)
        Finally
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    Private Sub lstStyles_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstStyles.SelectedIndexChanged
        ' The ItemCount check keeps an empty list from reading SelectedItem.
        If bIsLoading = False And lstStyles.ItemCount > 0 Then
            ' Picking an existing style copies its name into the box, so saving under it goes
            ' through the replace question.
            txtStyleName.Text = lstStyles.SelectedItem.ToString
        End If
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub btnBack_Click(sender As System.Object, e As System.EventArgs) Handles btnBack.ItemClick
        gbSaveStyle = False
        Me.Dispose()
        ' Set after Dispose and before ShowForm, which opens the form named here.
        gsFormFlag = GetFormNameForCreateStyle()
        Call ShowForm()

        'call kill temp files
        Call KillTempFiles()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.ItemClick
        If bStyleSaved = False Then
            sMsg = "This style has not been saved.  Do you want to save it?"
            iResponse = CustomBox(sMsg, MsgBoxYesNoCancel)
            ' Responses 2 and 3 keep the form open; any other response closes it without saving.
            If iResponse = MsgYes Or iResponse = 3 Then
                Exit Sub
            End If
        End If

        gbSaveStyle = False
        Me.Dispose()
        gsFormFlag = "frmWelcome"
        Call ShowForm()

    End Sub
    Private Sub chkSloper_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSloper.CheckedChanged
        If bIsLoading = False Then
            udtGlobal.ShowSloper = chkSloper.Checked

            'call the display measurements or display garment functions
            CreatePatternFiles()

            'call the open style function
            OpenStyle()
            ' Rebuilding the patterns drops the flip, so it is applied again while Flip Patterns
            ' is checked.
            If chkFlip.Checked Then
                FlipVerticalForPrint()
            End If
            If chkSquare.Checked Then PrintRectangle()
        End If
    End Sub

    Private Sub chkFlip_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFlip.CheckedChanged
        bFlipPatterns = chkFlip.Checked
        If bIsLoading = False Then
            ' Runs on both check and uncheck.
            FlipVerticalForPrint()

        End If
    End Sub

    Private Sub chkSquare_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSquare.CheckedChanged
        If bIsLoading = False Then
            If chkSquare.Checked Then
                PrintRectangle()
            Else
                ' The square is removed by rebuilding the patterns, which also drops any flip, so
                ' the flip is applied again.
                CreatePatternFiles()
                OpenStyle()
                If chkFlip.Checked Then FlipVerticalForPrint()
            End If
        End If
    End Sub

    Private Sub tabAll_SelectedPageChanged(sender As System.Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged
        Try
            ' Every view is zoomed again on each tab change, since the controls on hidden tabs may
            ' have been resized while hidden.
            CADAll.ZoomAllTool()
            CAD2.ZoomAllTool()
            CAD3.ZoomAllTool()

            CADAll.ZoomAllTool()

            CAD2.RedrawTool()
            CAD3.RedrawTool()

        Catch ex As Exception
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod().Name()
            Call GeneralError(s, ex)
        End Try

    End Sub
End Class
