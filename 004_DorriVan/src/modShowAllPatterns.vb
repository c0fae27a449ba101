' Builds a garment's pattern pieces and gathers them for display and printing, driven by the
' shared garment type in giGarmentType and the style settings in udtStyle. LoadDrawingSymbolFiles
' resets the CAD1 to CAD3 controls, loads the symbol libraries for that garment type and calls its
' Get...Drawing routine. CreatePatternFiles draws each piece into its own CAD control, saves it as
' a .las file under Contents and sets a matching gb...File flag when the save succeeds. OpenStyle
' then reads those flags and merges the saved files into CADAll one after another, each at an X
' position taken from the current zoomed extent. PrintStyle and RePrintStyle send the combined
' drawing, or an earlier print file, to the printer, and only in retail mode.
Option Strict Off
Option Explicit On

Imports CADEngine.NET
Imports System.Reflection
Imports System.IO
Imports DevExpress.XtraPrinting

Module modShowAllPatterns

    ''' <summary>
    ''' Module-wide message text; in this module only PrintStyle fills it, for the sample-chart
    ''' warning shown through CustomBox.
    ''' </summary>
    Dim sMsg As String


    ''' <summary>
    ''' Draws every pattern piece the current style needs and saves each to its own file under
    ''' gsSystemPath\Contents. Each piece follows the same steps: set giComponentFlag and
    ''' gActiveCAD, call the Draw routine, call CreateBlocks on that control, then SaveLAS. The
    ''' matching gb...File flag becomes True only when SaveLAS returns True, and nothing in this
    ''' method sets a flag back to False. OpenStyle decides what to merge from those flags, so this
    ''' must run before it.
    ''' </summary>
    Friend Sub CreatePatternFiles()
        Try
            Dim bStatus As Boolean
            ' Garment types with no Case here fall through with nothing drawn, saved or flagged.
            Select Case giGarmentType
                Case ModuleEnum.idMensAccessory2D
                    '*** draw all components for the product
                    giComponentFlag = idTorso
                    ' gActiveCAD, the control handed to CreateBlocks and the control that is saved
                    ' must all refer to the same CAD control, so the blocks that are built are the
                    ' ones written to the file.
                    gActiveCAD = CADTorso
                    DrawAccessories()
                    CreateBlocks(gActiveCAD)
                    ' For accessories, OpenStyle merges Torso.las without checking gbTorsoFile, so
                    ' this save is what that merge reads.
                    bStatus = CADTorso.SaveLAS(gsSystemPath & "\Contents\Torso.las")
                    If bStatus Then
                        gbTorsoFile = True
                    End If
                    ' Accessories check only Pocket1 and Pocket5, while the other garment types
                    ' test every pocket field. Pocket pieces are made blocks by DrawPocket itself,
                    ' and they keep whatever component flag was last set.
                    If (udtStyle.Pocket1 > 0 Or udtStyle.Pocket5 > 0) Then
                        gActiveCAD = CADPocket
                        DrawPocket()
                        bStatus = CADPocket.SaveLAS(gsSystemPath & "\Contents\Pocket.las")
                        If bStatus Then
                            gbPocketFile = True
                        End If
                    End If


                ' Slopers produce a torso piece only; no sleeve, collar, pocket or facing step
                ' runs, so gbTorsoFile is the only flag this branch can set.
                Case ModuleEnum.idSloper
                    '*** draw all components for the product
                    giComponentFlag = idTorso
                    gActiveCAD = CADTorso
                    DrawSlopers()
                    CreateBlocks(gActiveCAD)
                    bStatus = CADTorso.SaveLAS(gsSystemPath & "\Contents\Torso.las")
                    If bStatus Then
                        gbTorsoFile = True
                    End If

                ' Sport tops are drawn in a fixed order: torso, sleeve or cuff, collar, pockets,
                ' front facing. The component flag left by each step carries into the pocket step,
                ' which sets none of its own.
                Case ModuleEnum.idSport
                    giComponentFlag = idTorso
                    gActiveCAD = CADTorso
                    DrawShirt()
                    CreateBlocks(gActiveCAD)
                    bStatus = CADTorso.SaveLAS(gsSystemPath & "\Contents\Torso.las")
                    If bStatus Then
                        gbTorsoFile = True
                    End If
                    Select Case udtStyle.SleeveStyle
                        ' When there is no sleeve or the style is sleeveless, the sleeve control
                        ' still goes through CreateBlocks and is saved even when SleeveCuff is 0.
                        ' Sleeve.las is therefore written, and gbSleeveFile can be True, with no
                        ' cuff drawn.
                        Case SleeveEnum.snNone, SleeveEnum.snSleeveless
                            '*** draw only cuff
                            giComponentFlag = idSleeve
                            gActiveCAD = CADSleeve
                            If udtStyle.SleeveCuff > 0 Then
                                DrawSleeveCuff()
                            End If
                            CreateBlocks(gActiveCAD)
                            bStatus = CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.las")
                            If bStatus Then
                                gbSleeveFile = True
                            End If
                        Case Else
                            ' Both tests must pass. A SleeveStyle of 0 or less, or gbComboFacing
                            ' set to True, leaves Sleeve.las unwritten and gbSleeveFile as it was.
                            If udtStyle.SleeveStyle > 0 And Not gbComboFacing Then
                                '*** if combo facing, then skip pattern
                                giComponentFlag = idSleeve
                                gActiveCAD = CADSleeve
                                DrawSleeve()
                                CreateBlocks(gActiveCAD)
                                bStatus = CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.las")
                                If bStatus Then
                                    gbSleeveFile = True
                                End If
                            End If
                    End Select

                    '*** draw collar
                    If udtStyle.CollarStyle <> CollarEnum.clNone Then
                        giComponentFlag = idCollar
                        gActiveCAD = CADCollar
                        DrawCollar()
                        CreateBlocks(gActiveCAD)
                        bStatus = CADCollar.SaveLAS(gsSystemPath & "\Contents\Collar.las")
                        If bStatus Then
                            gbCollarFile = True
                        End If
                    End If
                    ' Any one of these nine pocket fields above 0 sends all pockets through a
                    ' single DrawPocket call. Trace: a sleeveless style with CollarStyle clNone
                    ' reaches this point with giComponentFlag still set to idSleeve from the cuff
                    ' branch; with a collar, the flag is idCollar.
                    If (udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0) Then
                        gActiveCAD = CADPocket
                        DrawPocket()
                        bStatus = CADPocket.SaveLAS(gsSystemPath & "\Contents\Pocket.las")
                        If bStatus Then
                            gbPocketFile = True
                        End If
                    End If
                    '*** draw front facing
                    giComponentFlag = idCollar
                    ' The facing is drawn under the collar component flag but on its own control,
                    ' CADFacing, and is saved to Facing.las.
                    gActiveCAD = CADFacing
                    ' Band collar and bow necklines get no facing at all. Shawl uses
                    ' BandNeckFacing whatever UClosure holds. Every other neckline draws the
                    ' regular facing unless UClosure is noFacing.
                    Select Case udtStyle.FNeckline
                        Case NecklineEnum.fnBandcollar, NecklineEnum.fnBow
                            '*** no facing
                        Case NecklineEnum.fnShawl
                            BandNeckFacing()
                            CreateBlocks(gActiveCAD)
                            bStatus = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.las")
                            If bStatus = True Then
                                gbFacingFile = True
                            End If
                        Case Else
                            If udtStyle.UClosure <> ClosureEnum.noFacing Then
                                DrawFacing()
                                CreateBlocks(gActiveCAD)
                                bStatus = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.las")
                                If bStatus = True Then
                                    gbFacingFile = True
                                End If
                            End If
                    End Select
                    ' Torso is made active again, so once this branch ends the shared flag and
                    ' control point at the main piece.
                    giComponentFlag = idTorso
                    gActiveCAD = CADTorso

                ' Jackets follow the same order as sport tops, with one extra rule in the sleeve
                ' step.
                Case ModuleEnum.idJacket
                    giComponentFlag = idTorso
                    gActiveCAD = CADTorso
                    DrawJacket()
                    CreateBlocks(gActiveCAD)
                    bStatus = CADTorso.SaveLAS(gsSystemPath & "\Contents\Torso.las")
                    If bStatus Then
                        gbTorsoFile = True
                    End If
                    Select Case udtStyle.SleeveStyle
                        Case SleeveEnum.snNone, SleeveEnum.snSleeveless
                            '*** draw only cuff
                            giComponentFlag = idSleeve
                            gActiveCAD = CADSleeve
                            If udtStyle.SleeveCuff > 0 Then
                                DrawSleeveCuff()
                            End If
                            CreateBlocks(gActiveCAD)
                            bStatus = CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.las")
                            If bStatus Then
                                gbSleeveFile = True
                            End If
                        Case Else
                            '*** draw warm-up sleeve if only a warm-up jacket
                            '*** draw only cuff
                            Select Case udtStyleText.UStyle
                                Case "Warm Up"
                                    giComponentFlag = idSleeve
                                    gActiveCAD = CADSleeve
                                    If udtStyle.SleeveCuff > 0 Then
                                        DrawSleeveCuff()
                                    End If
                                    CreateBlocks(gActiveCAD)
                                    bStatus = CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.las")
                                    If bStatus Then
                                        gbSleeveFile = True
                                    End If
                                Case Else
                                    ' Other jackets use the sport rule: a positive SleeveStyle and
                                    ' no combo facing are both required for a full sleeve.
                                    If udtStyle.SleeveStyle > 0 And Not gbComboFacing Then
                                        '*** if combo facing, then skip pattern
                                        giComponentFlag = idSleeve
                                        gActiveCAD = CADSleeve
                                        DrawSleeve()
                                        CreateBlocks(gActiveCAD)
                                        bStatus = CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.las")
                                        If bStatus Then
                                            gbSleeveFile = True
                                        End If
                                    End If
                            End Select
                    End Select

                    If udtStyle.CollarStyle <> CollarEnum.clNone Then
                        giComponentFlag = idCollar
                        gActiveCAD = CADCollar
                        DrawCollar()
                        CreateBlocks(gActiveCAD)
                        bStatus = CADCollar.SaveLAS(gsSystemPath & "\Contents\Collar.las")
                        If bStatus Then
                            gbCollarFile = True
                        End If
                    End If
                    If (udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0) Then
                        gActiveCAD = CADPocket
                        DrawPocket()
                        bStatus = CADPocket.SaveLAS(gsSystemPath & "\Contents\Pocket.las")
                        If bStatus Then
                            gbPocketFile = True
                        End If
                    End If
                    '*** draw front facing
                    giComponentFlag = idCollar
                    gActiveCAD = CADFacing

                    ' The neckline rules match the sport branch: none for band collar or bow,
                    ' BandNeckFacing for shawl, otherwise DrawFacing unless UClosure is noFacing.
                    Select Case udtStyle.FNeckline
                        Case NecklineEnum.fnBandcollar, NecklineEnum.fnBow
                            '*** no facing
                        Case NecklineEnum.fnShawl
                            BandNeckFacing()
                            CreateBlocks(gActiveCAD)
                            bStatus = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.las")
                            If bStatus = True Then
                                gbFacingFile = True
                            End If
                        Case Else
                            If udtStyle.UClosure <> ClosureEnum.noFacing Then
                                DrawFacing()
                                CreateBlocks(gActiveCAD)
                                bStatus = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.las")
                                If bStatus = True Then
                                    gbFacingFile = True
                                End If
                            End If
                    End Select
                    giComponentFlag = idTorso
                    gActiveCAD = CADTorso


                ' Jumpsuits draw torso, sleeve or cuff, collar and pockets the way a top does.
                ' Nothing is saved to Lower.las in this branch, so it never sets gbLowerFile.
                Case ModuleEnum.idJumpsuit
                    giComponentFlag = idTorso
                    gActiveCAD = CADTorso
                    DrawJumpsuit()
                    CreateBlocks(gActiveCAD)
                    bStatus = CADTorso.SaveLAS(gsSystemPath & "\Contents\Torso.las")
                    If bStatus Then
                        gbTorsoFile = True
                    End If
                    Select Case udtStyle.SleeveStyle
                        Case SleeveEnum.snNone, SleeveEnum.snSleeveless
                            '*** draw only cuff
                            giComponentFlag = idSleeve
                            gActiveCAD = CADSleeve
                            If udtStyle.SleeveCuff > 0 Then
                                DrawSleeveCuff()
                            End If
                            CreateBlocks(gActiveCAD)
                            bStatus = CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.las")
                            If bStatus Then
                                gbSleeveFile = True
                            End If
                        Case Else
                            If udtStyle.SleeveStyle > 0 And Not gbComboFacing Then
                                '*** if combo facing, then skip pattern
                                giComponentFlag = idSleeve
                                gActiveCAD = CADSleeve
                                DrawSleeve()
                                CreateBlocks(gActiveCAD)
                                bStatus = CADSleeve.SaveLAS(gsSystemPath & "\Contents\Sleeve.las")
                                If bStatus Then
                                    gbSleeveFile = True
                                End If
                            End If
                    End Select
                    '*** draw collar
                    If udtStyle.CollarStyle <> CollarEnum.clNone Then
                        giComponentFlag = idCollar
                        gActiveCAD = CADCollar
                        DrawCollar()
                        CreateBlocks(gActiveCAD)
                        bStatus = CADCollar.SaveLAS(gsSystemPath & "\Contents\Collar.las")
                        If bStatus Then
                            gbCollarFile = True
                        End If
                    End If
                    If (udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0) Then
                        gActiveCAD = CADPocket
                        DrawPocket()
                        bStatus = CADPocket.SaveLAS(gsSystemPath & "\Contents\Pocket.las")
                        If bStatus Then
                            gbPocketFile = True
                        End If
                    End If

                    ' The empty Case gives Overalls no facing at all, whatever the neckline, by
                    ' keeping them out of the Case Else.
                    Select Case udtStyleText.UStyle
                        Case "Overalls"

                        Case Else
                            '*** draw front facing
                            giComponentFlag = idCollar
                            gActiveCAD = CADFacing
                            Select Case udtStyle.FNeckline
                                Case NecklineEnum.fnBandcollar, NecklineEnum.fnBow
                                    '*** no facing
                                Case NecklineEnum.fnShawl
                                    BandNeckFacing()
                                    CreateBlocks(gActiveCAD)
                                    bStatus = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.las")
                                    If bStatus = True Then
                                        gbFacingFile = True
                                    End If
                                Case Else
                                    If udtStyle.UClosure <> ClosureEnum.noFacing Then
                                        DrawFacing()
                                        CreateBlocks(gActiveCAD)
                                        bStatus = CADFacing.SaveLAS(gsSystemPath & "\Contents\Facing.las")
                                        If bStatus = True Then
                                            gbFacingFile = True
                                        End If
                                    End If
                            End Select
                    End Select
                    ' The torso flag and control are restored whether or not a facing was drawn.
                    giComponentFlag = idTorso
                    gActiveCAD = CADTorso

                ' Pants use CADLower with idLower and save Lower.las, which is the only place in
                ' this method that sets gbLowerFile. No sleeve, collar or facing step runs.
                Case ModuleEnum.idPant
                    giComponentFlag = idLower
                    gActiveCAD = CADLower
                    DrawPants()
                    CreateBlocks(gActiveCAD)
                    bStatus = CADLower.SaveLAS(gsSystemPath & "\Contents\Lower.las")
                    If bStatus Then
                        gbLowerFile = True
                    End If
                    ' Same nine pocket fields as the other branches; giComponentFlag is still
                    ' idLower when DrawPocket runs.
                    If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0 Then
                        gActiveCAD = CADPocket
                        DrawPocket()
                        bStatus = CADPocket.SaveLAS(gsSystemPath & "\Contents\Pocket.las")
                        If bStatus Then
                            gbPocketFile = True
                        End If
                    End If
                    ' For pants, CADLower rather than CADTorso is left as the active control.
                    gActiveCAD = CADLower
            End Select


        Catch ex As Exception
            ' On any exception the remaining pieces are skipped. Files already saved and flags
            ' already set stay as they are, and gActiveCAD keeps pointing at whichever control was
            ' active. GeneralError receives this method's name.
            Dim sProcName As String
            sProcName = MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the three preview controls and loads the symbol libraries the current garment type
    ''' draws from, then calls that type's Get...Drawing routine. Every library file is loaded into
    ''' both CAD2 and CAD3 in the same order, so the two controls hold the same definitions. Garment
    ''' types with no Case still get the resets but no libraries and no drawing call.
    ''' </summary>
    Friend Sub LoadDrawingSymbolFiles()
        Dim sSymbolFiles As String
        Try
            CAD1.SetTextHeight(-1, udtText.TextHeight)
            CAD1.SetConstructionPoint(False)
            CAD1.SetPreviewMode(True)
            CAD1.ShowScrollBars(False)
            CAD1.SetHandlePoint(False)
            ' CAD2 and CAD3 are cleared and purged first, so the unload of unused symbol
            ' definitions that follows runs on empty drawings.
            CAD2.ClearDrawing()
            CAD2.PurgeErased()
            CAD2.UnloadUnusedSymbolDefinitions()
            CAD2.SetConstructionPoint(False)
            CAD3.ClearDrawing()
            CAD3.PurgeErased()
            CAD3.UnloadUnusedSymbolDefinitions()
            CAD3.SetConstructionPoint(False)

            ' Display settings for all three controls: text height from udtText, construction and
            ' handle points off, preview mode on, no scroll bars.
            CAD1.SetTextHeight(-1, udtText.TextHeight)
            CAD1.SetConstructionPoint(False)
            CAD1.SetPreviewMode(True)
            CAD1.ShowScrollBars(False)
            CAD1.SetHandlePoint(False)
            CAD2.SetTextHeight(-1, udtText.TextHeight)
            CAD2.SetConstructionPoint(False)
            CAD2.SetPreviewMode(True)
            CAD2.ShowScrollBars(False)
            CAD2.SetHandlePoint(False)
            CAD3.SetTextHeight(-1, udtText.TextHeight)
            CAD3.SetConstructionPoint(False)
            CAD3.SetPreviewMode(True)
            CAD3.ShowScrollBars(False)
            CAD3.SetHandlePoint(False)

            Select Case giGarmentType
                Case ModuleEnum.idMensAccessory2D
                    ' gsDrawingsPath is joined straight to the file name with no separator, so it
                    ' must already end with one. Accessories load this single library.
                    sSymbolFiles = gsDrawingsPath & "MensAccessories.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    GetAccessoriesDrawing()
                Case ModuleEnum.idSloper
                    sSymbolFiles = gsDrawingsPath & "SloperSymbols.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    sSymbolFiles = gsDrawingsPath & "SloperSymbols.las"
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    GetSloperDrawing()
                Case ModuleEnum.idSport
                    ' Sport tops and jackets load the same ten libraries in the same order, ending
                    ' with HemlineSymbols.
                    sSymbolFiles = gsDrawingsPath & "TopSymbols.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    sSymbolFiles = gsDrawingsPath & "DartSymbols.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    sSymbolFiles = gsDrawingsPath & "NecklineSymbols.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    sSymbolFiles = gsDrawingsPath & "CollarSymbols.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    sSymbolFiles = gsDrawingsPath & "RaglanCollarSymbols.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    sSymbolFiles = gsDrawingsPath & "LapelCollarSymbols.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    sSymbolFiles = gsDrawingsPath & "SleeveSymbols.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    sSymbolFiles = gsDrawingsPath & "SleeveCuffSymbols.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    sSymbolFiles = gsDrawingsPath & "PocketSymbols.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    sSymbolFiles = gsDrawingsPath & "HemlineSymbols.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    GetShirtDrawing()

                Case ModuleEnum.idJacket

                    sSymbolFiles = gsDrawingsPath & "TopSymbols.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    sSymbolFiles = gsDrawingsPath & "DartSymbols.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    sSymbolFiles = gsDrawingsPath & "NecklineSymbols.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    sSymbolFiles = gsDrawingsPath & "CollarSymbols.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    sSymbolFiles = gsDrawingsPath & "RaglanCollarSymbols.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    sSymbolFiles = gsDrawingsPath & "LapelCollarSymbols.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    sSymbolFiles = gsDrawingsPath & "SleeveSymbols.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    sSymbolFiles = gsDrawingsPath & "SleeveCuffSymbols.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    sSymbolFiles = gsDrawingsPath & "PocketSymbols.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    sSymbolFiles = gsDrawingsPath & "HemlineSymbols.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    GetJacketDrawing()

                Case ModuleEnum.idJumpsuit

                    ' Jumpsuits load eleven libraries: the top set without HemlineSymbols, plus
                    ' PantSymbols and PantHemlines after DartSymbols.
                    sSymbolFiles = gsDrawingsPath & "TopSymbols.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    sSymbolFiles = gsDrawingsPath & "DartSymbols.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    sSymbolFiles = gsDrawingsPath & "PantSymbols.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    sSymbolFiles = gsDrawingsPath & "PantHemlines.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    sSymbolFiles = gsDrawingsPath & "NecklineSymbols.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    sSymbolFiles = gsDrawingsPath & "CollarSymbols.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    sSymbolFiles = gsDrawingsPath & "RaglanCollarSymbols.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    sSymbolFiles = gsDrawingsPath & "LapelCollarSymbols.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    sSymbolFiles = gsDrawingsPath & "SleeveSymbols.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    sSymbolFiles = gsDrawingsPath & "SleeveCuffSymbols.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    sSymbolFiles = gsDrawingsPath & "PocketSymbols.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    GetJumpsuitDrawing()
                Case ModuleEnum.idPant
                    ' Pants load four libraries: pant, dart, pant hemline and pocket symbols.
                    sSymbolFiles = gsDrawingsPath & "PantSymbols.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    sSymbolFiles = gsDrawingsPath & "DartSymbols.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    sSymbolFiles = gsDrawingsPath & "PantHemlines.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    sSymbolFiles = gsDrawingsPath & "PocketSymbols.las"
                    CAD2.LoadDXFDefs(sSymbolFiles)
                    CAD3.LoadDXFDefs(sSymbolFiles)
                    GetPantsDrawing()
            End Select
        Catch ex As Exception
            ' A failure in any load skips the remaining libraries and the Get...Drawing call;
            ' GeneralError gets this method's name.
            Dim sProcName As String
            sProcName = MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the combined layout in CADAll from the .las files CreatePatternFiles saved. The merge
    ''' order is fixed: torso, sleeve, collar, lower, pocket, facing; accessories use torso, then
    ''' pocket. Each file is merged only when its flag is True, except Torso.las for accessories.
    ''' Before each merge into a non-empty drawing, everything is selected and zoomed to, and the X
    ''' returned in picTopLeft by GetCurrentZoomBP, plus 1, becomes the merge point.
    ''' </summary>
    Friend Sub OpenStyle()
        Dim bStatus As Boolean
        Dim picTopLeft As Point2d
        Dim picBottomRt As Point2d
        Dim sComponentFile As String
        Dim ptMove As Point2d

        Try
            ' CADAll is cleared here, so IsDrawingEmpty is True for the first merge and ptMove
            ' keeps its starting value for that piece.
            gActiveCAD = CADAll
            gActiveCAD.ClearDrawing()
            If giGarmentType = idMensAccessory2D Then
                If Not CADAll.IsDrawingEmpty Then
                    bStatus = CADAll.SelectAll()
                    CADAll.ZoomSelectedTool()
                    GetCurrentZoomBP(picBottomRt, picTopLeft)
                    '*** get point to begin drawing
                    picTopLeft.X = picTopLeft.X + 1
                    ptMove.X = picTopLeft.X
                End If
                sComponentFile = gsSystemPath & "\Contents\Torso.las"
                CADAll.MergeDXFWithPoint(sComponentFile, ptMove.X, ptMove.Y)

                '*** pocket file
                If gbPocketFile Then
                    If Not CADAll.IsDrawingEmpty Then
                        bStatus = CADAll.SelectAll()
                        CADAll.ZoomSelectedTool()
                        GetCurrentZoomBP(picBottomRt, picTopLeft)
                        '*** get point to begin drawing
                        picTopLeft.X = picTopLeft.X + 1
                        ptMove.X = picTopLeft.X
                    End If
                    sComponentFile = gsSystemPath & "\Contents\Pocket.las"
                    CADAll.MergeDXFWithPoint(sComponentFile, ptMove.X, ptMove.Y)
                End If
            Else

                If gbTorsoFile Then
                    If Not CADAll.IsDrawingEmpty Then
                        bStatus = CADAll.SelectAll()
                        '*** get point to begin drawing
                        CADAll.ZoomSelectedTool()
                        GetCurrentZoomBP(picBottomRt, picTopLeft)
                        picTopLeft.X = picTopLeft.X + 1
                        ptMove.X = picTopLeft.X
                    End If
                    sComponentFile = gsSystemPath & "\Contents\Torso.las"
                    CADAll.MergeDXFWithPoint(sComponentFile, ptMove.X, ptMove.Y)
                End If

                ' DeSelectAll after each optional merge drops the selection that SelectAll made,
                ' so the next step starts with nothing selected.
                bStatus = CADAll.DeSelectAll()

                '*** get sleeve
                If gbSleeveFile Then
                    If Not CADAll.IsDrawingEmpty Then
                        bStatus = CADAll.SelectAll()
                        '*** get point to begin drawing
                        CADAll.ZoomSelectedTool()
                        GetCurrentZoomBP(picBottomRt, picTopLeft)
                        picTopLeft.X = picTopLeft.X + 1
                        ptMove.X = picTopLeft.X
                    End If
                    sComponentFile = gsSystemPath & "\Contents\Sleeve.las"
                    CADAll.MergeDXFWithPoint(sComponentFile, ptMove.X, ptMove.Y)
                End If
                bStatus = CADAll.DeSelectAll()

                '*** draw collar


                If gbCollarFile Then
                    If Not CADAll.IsDrawingEmpty Then
                        bStatus = CADAll.SelectAll()
                        '*** get point to begin drawing
                        CADAll.ZoomSelectedTool()
                        GetCurrentZoomBP(picBottomRt, picTopLeft)
                        picTopLeft.X = picTopLeft.X + 1
                        ptMove.X = picTopLeft.X
                    End If
                    sComponentFile = gsSystemPath & "\Contents\Collar.las"
                    CADAll.MergeDXFWithPoint(sComponentFile, ptMove.X, ptMove.Y)

                End If
                bStatus = CADAll.DeSelectAll()

                '*** draw lower if Pant or Coveralls
                If gbLowerFile Then
                    If Not CADAll.IsDrawingEmpty Then
                        bStatus = CADAll.SelectAll()
                        '*** get point to begin drawing
                        CADAll.ZoomSelectedTool()
                        GetCurrentZoomBP(picBottomRt, picTopLeft)
                        picTopLeft.X = picTopLeft.X + 1
                        ptMove.X = picTopLeft.X
                    End If
                    sComponentFile = gsSystemPath & "\Contents\Lower.las"
                    CADAll.MergeDXFWithPoint(sComponentFile, ptMove.X, ptMove.Y)

                End If
                bStatus = CADAll.DeSelectAll()

                If gbPocketFile Then
                    If Not CADAll.IsDrawingEmpty Then
                        bStatus = CADAll.SelectAll()
                        '*** get point to begin drawing
                        CADAll.ZoomSelectedTool()
                        GetCurrentZoomBP(picBottomRt, picTopLeft)
                        picTopLeft.X = picTopLeft.X + 1
                        ptMove.X = picTopLeft.X
                    End If
                    sComponentFile = gsSystemPath & "\Contents\Pocket.las"
                    CADAll.MergeDXFWithPoint(sComponentFile, ptMove.X, ptMove.Y)

                End If
                bStatus = CADAll.DeSelectAll()

                If gbFacingFile Then
                    If Not CADAll.IsDrawingEmpty Then
                        bStatus = CADAll.SelectAll()
                        '*** get point to begin drawing
                        CADAll.ZoomSelectedTool()
                        GetCurrentZoomBP(picBottomRt, picTopLeft)
                        picTopLeft.X = picTopLeft.X + 1
                        ptMove.X = picTopLeft.X
                    End If
                    sComponentFile = gsSystemPath & "\Contents\Facing.las"
                    CADAll.MergeDXFWithPoint(sComponentFile, ptMove.X, ptMove.Y)

                End If
            End If
            bStatus = CADAll.DeSelectAll()

            ' Runs only after every merge, so it works on the full set of pieces; the zoom that
            ' follows then fits all of them.
            CADAll.NonOverlapSymbols(2)
            CADAll.ZoomAllTool()
            ' Called only after all merges, since each merge reads a component file from Contents.
            Call KillTempFiles()
        Catch ex As Exception
            ' An exception here stops the remaining merges, the overlap pass and the KillTempFiles
            ' call; GeneralError gets this method's name.
            Dim sProcName As String
            sProcName = MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Prints the combined drawing on frmPrint.CADAll. It first saves the drawing to a .las named
    ''' after the style, sets the print options from udtPrint, passes that file to PrintFile and
    ''' then deletes it. Nothing is printed outside retail mode or when the user declines the
    ''' no-seam reminder.
    ''' </summary>
    Friend Sub PrintStyle()
        Dim sPrintFileName As String = ""
        Dim iAns As Integer
        Try
            ' Runs before the reminder and sample-chart checks, so it happens even when printing
            ' is then refused.
            GeneratePrintScreenHelpHTML()
            ' The reminder is shown only when SeamAll is 0 and the PrintNoSeams reminder is on;
            ' otherwise iAns defaults to idYes. Example: SeamAll 0 with the reminder turned off
            ' gives idYes without asking.
            If udtSetting.SeamAll = 0 And udtReminders.PrintNoSeams Then
                udtReminders.Reminder = RemindersEnum.idPrintNoSeams
                iAns = Reminders(ReminderButtons.idYes)
            Else
                iAns = ReminderButtons.idYes
            End If

            '*** determine if sample measurement chart loaded
            If gsLastName = "Measurements" And gsFirstName = "Sample" Then
                sMsg = "The Sample Measurement chart is currently loaded.  " & "Patterns drafted from the Sample Measurements cannot be printed." & "  Please load another measurement chart."
                CustomBox(sMsg, MsgBoxOk)
                Exit Sub
            End If
            If gbRetailMode Then
                If iAns = ReminderButtons.idYes Then
                    ' An empty drawing is not saved, and PrintFile then receives an empty string.
                    If Not frmPrint.CADAll.IsDrawingEmpty Then
                        sPrintFileName = gsSystemPath & "\Contents\" & udtStyle.StyleName & ".las"
                        frmPrint.CADAll.SaveLAS(sPrintFileName)
                    Else
                        sPrintFileName = String.Empty
                    End If
                    ' Print scale is forced to full size on every print, overwriting any earlier
                    ' value in udtPrint.
                    udtPrint.PrintScale = ScaleEnum.idFullSize
                    frmPrint.CADAll.SetPrintHelpFile(gsPrintHelpHTML)
                    frmPrint.CADAll.SetRestorePrintFolder(gsSystemPath & "\Contents\Reprints\SE\")
                    frmPrint.CADAll.SetPrintScale(udtPrint.PrintScale)
                    frmPrint.CADAll.SetPrintAllToBlack(udtPrint.AllToBlack)
                    frmPrint.CADAll.SetPrintLineWidth(udtPrint.LineWidth)
                    frmPrint.CADAll.SetPrintSetup(True)
                    frmPrint.CADAll.EnablePrintScale(True)
                    frmPrint.CADAll.EnableTileSelect(True)
                    frmPrint.CADAll.EnablePieceSelect(True)
                    If udtPrint.PrintMarks Then
                        frmPrint.CADAll.SetPrintReferenceMarkStyle(udtPrint.PrintMarkStyle)
                    Else
                        ' -1 is passed in place of a mark style when PrintMarks is off.
                        frmPrint.CADAll.SetPrintReferenceMarkStyle(-1)
                    End If
                    frmPrint.CADAll.PrintFile(sPrintFileName)

                End If
            End If
            ' The file is deleted only when one was saved. If PrintFile or an earlier step throws,
            ' the Catch runs instead and this delete is skipped, so the file stays in Contents.
            If sPrintFileName <> "" Then
                Kill(sPrintFileName)
            End If

        Catch ex As Exception
            Dim sProcName As String
            sProcName = MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Prints an existing print file again with the same options PrintStyle sets, except the help
    ''' file, and with SetReprint(True). Unlike PrintStyle, it neither saves nor deletes the given
    ''' file, shows no reminder and does no sample-chart check. It calls KillTempFiles even outside
    ''' retail mode.
    ''' </summary>
    Friend Sub RePrintStyle(ByVal sPrintFileName As String)
        Try
            ' Set before the retail check, so udtPrint.PrintScale becomes full size even when
            ' nothing prints.
            udtPrint.PrintScale = ScaleEnum.idFullSize
            If gbRetailMode Then
                With frmPrint.CADAll
                    ' Same reprint folder that PrintStyle sets as its restore folder.
                    .SetRestorePrintFolder(gsSystemPath & "\Contents\Reprints\SE\")
                    .SetPrintScale(udtPrint.PrintScale)
                    .SetPrintAllToBlack(udtPrint.AllToBlack)
                    .SetPrintLineWidth(udtPrint.LineWidth)
                    .SetPrintSetup(True)
                    .EnablePrintScale(True)
                    .EnableTileSelect(True)
                    .EnablePieceSelect(True)
                    If udtPrint.PrintMarks Then
                        .SetPrintReferenceMarkStyle(udtPrint.PrintMarkStyle)
                    Else
                        .SetPrintReferenceMarkStyle(-1)
                    End If
                    .SetReprint(True)
                    .PrintFile(sPrintFileName)
                End With
            End If
            Call KillTempFiles()
        Catch ex As Exception
            Dim sProcName As String
            sProcName = MethodBase.GetCurrentMethod.Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub

End Module
