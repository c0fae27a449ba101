' Measures and redraws a fabric layout in the shared CAD control gActiveCAD, where placed pattern
' pieces are symbol entities lying below the y = 0 line. CheckPieces finds the rightmost X of
' those pieces and stores it in udtLayout.MaxX. CurrentLength and AddYardageText round that value
' into udtLayout.FLength and turn it into length and yard or meter text. CurrentLength then clears
' and redraws the fabric outline, selvage lines and fold label on the layout layer. Erasing works
' by filtering the selection to one layer, selecting all, erasing, then clearing the filter.
Imports DevExpress.XtraEditors, DevExpress.XtraBars
Imports Microsoft.VisualBasic
Imports System.Math
Imports ZalleTia.modGlobals
Imports ZalleTia.modStructures
Imports DevExpress.RichEdit.Export.Rtf
Imports DevExpress.XtraPrinting.Native
Imports DevExpress.Internal


Module modYardage

#Region "Declarations"
    ''' <summary>
    ''' Module-level scratch values written only by AddYardageText, so they keep their last contents
    ''' between calls.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim TextString, sMsg As String
    Dim TempLength As Double = 0

    Friend iResetFlag As Integer = 0
#End Region

#Region "Check Requirements"

    ''' <summary>
    ''' Returns True as soon as it meets a valid entity that is neither a symbol nor on the stripes
    ''' layer. It returns False when every entity is a symbol or a stripe, when the drawing is
    ''' empty, and, through the default return value, after an exception.
    ''' </summary>
    Friend Function CheckForAllBlocks() As Boolean

        Dim bValid, bSuccess As Boolean
        Dim lObjId As Long = -1

        Try

            bValid = False

            'check for any other entities then blocks on the layout layer
            gActiveCAD.DeSelectAll()
            bSuccess = gActiveCAD.First(lObjId)
            Do While bSuccess = True
                Dim lObjKind As Long = gActiveCAD.GetKind(lObjId)
                If gActiveCAD.IsValid(lObjId) = False Then GoTo nextent
                If lObjKind = eKindSymbol Then GoTo nextent
                Dim lLayer As Long = gActiveCAD.GetLayer(lObjId)
                If lLayer = lyStripes Then GoTo nextent
                bValid = True : Exit Do
nextent:
                bSuccess = gActiveCAD.Next(lObjId)
            Loop

            Return bValid


        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Function

    ''' <summary>
    ''' Only the current selection is walked. The extra First call just guards against an empty
    ''' drawing. The result is True only if at least one valid entity is selected and every valid
    ''' selected entity is a symbol. Nothing selected gives False.
    ''' </summary>
    Friend Function CheckForGrouping() As Boolean

        Dim bValid, bSuccess As Boolean
        Dim lObjId As Long = -1

        Try
            bValid = False

            bSuccess = gActiveCAD.First(lObjId)
            If bSuccess = True Then bSuccess = gActiveCAD.FirstSelected(lObjId)
            Do While bSuccess = True
                Dim lObjKind As Long = gActiveCAD.GetKind(lObjId)

                If gActiveCAD.IsValid(lObjId) = True Then
                    If lObjKind <> eKindSymbol Then
                        bValid = False

                        Return bValid
                    End If
                    bValid = True
                End If
                bSuccess = gActiveCAD.NextSelected(lObjId)
            Loop
            Return bValid

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Function

    Friend Sub ArrangePatterns()

        Dim dpP1, dpP2 As Point2d

        Try
            gActiveCAD.ZoomAllTool()
            GetCurrentZoomBP(dpP1, dpP2)
            ' A negative lower-left corner of the zoomed extents means something lies left of or
            ' below the origin, so the whole drawing is shifted using base point (0, 20) and
            ' target point (0, -20). It is zoomed again afterwards to refit the view.
            If dpP1.X < 0 Or dpP1.Y < 0 Then
                Dim dpMovePoint As Point2d : Dim dpBasePoint As Point2d
                dpMovePoint.X = 0 : dpMovePoint.Y = -20
                dpBasePoint.X = 0 : dpBasePoint.Y = 20

                Dim s As Boolean = gActiveCAD.SelectAll()

                If gActiveCAD.IsAnythingSelected = True Then
                    MoveSelectedBP(dpMovePoint, dpBasePoint)
                End If
            End If
            gActiveCAD.ZoomAllTool()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The rightmost X of placed pieces sets the used fabric length. For example, placed symbols
    ''' ending at X = 40 and X = 55.5 give 55.5. With no placed pieces the result is 0. The function
    ''' value stays 0 until the loop finishes, so an exception also returns 0.
    ''' </summary>
    Friend Function CheckPieces() As Double

        Dim bSuccess As Boolean
        Dim dpMin, dpMax As Point2d
        Dim lObjId As Long
        Dim lObjKind As Long
        Dim dMaxX As Double = 0

        CheckPieces = 0

        Try

            gActiveCAD.DeSelectAll()
            bSuccess = gActiveCAD.First(lObjId)

            Do While bSuccess = True
                lObjKind = gActiveCAD.GetKind(lObjId)
                If gActiveCAD.IsValid(lObjId) = True Then
                    If lObjKind = eKindSymbol Then
                        GetEntityExtentsBP(lObjId, dpMin, dpMax)
                        ' The fabric rectangle from DrawRectangle runs from y = 0 downward, so a
                        ' symbol reaching below zero counts as placed; pieces kept above the line
                        ' are ignored.
                        If dpMin.Y < 0 Then
                            'Is Placed Piece
                            If dpMax.X > dMaxX Then dMaxX = dpMax.X
                        End If
                    End If
                End If
                bSuccess = gActiveCAD.Next(lObjId)
            Loop
            udtLayout.MaxX = dMaxX
            CheckPieces = dMaxX

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Function

#End Region

#Region "Drawing Functions"

    Friend Sub DrawRectangle()

        Dim dpP1, dpP2, dpP3, dpP4 As Point2d
        Dim dTopSelv As Double

        ' A folded spread draws only half the width. For example, FWidth 60 gives a rectangle 30
        ' units deep, while a flat spread gives 60. This is computed before the Try, so errors
        ' here are not caught by it.
        If udtLayout.SpreadType = spreadFolded Then
            dTopSelv = udtLayout.FWidth / 2
        Else
            dTopSelv = udtLayout.FWidth
        End If

        Try
            dpP1.X = 0 : dpP1.Y = 0
            dpP2.X = udtLayout.FLength : dpP2.Y = 0
            dpP3.X = udtLayout.FLength : dpP3.Y = -dTopSelv
            dpP4.X = 0 : dpP4.Y = -dTopSelv
            gActiveCAD.SetLayer(-1, lyLayout)
            gActiveCAD.SetColor(-1, System.Drawing.Color.Blue)

            'Sides, Top, Bottom
            gActiveCAD.SetLineWidth(-1, 2)
            ' The left, top and bottom edges are drawn blue at width 2. The right edge at x =
            ' FLength is drawn separately in red at width 3.
            AddLineBP(dpP4, dpP1) : AddLineBP(dpP1, dpP2) : AddLineBP(dpP3, dpP4)
            'End Wall
            gActiveCAD.SetLineWidth(-1, 3)
            gActiveCAD.SetColor(-1, System.Drawing.Color.Red)
            AddLineBP(dpP2, dpP3)

            'Selvage
            'Cuts/Yards
            If udtLayout.SpreadType = spreadFlat Then
                ' In a flat spread the top selvage line sits TopSelvage below the top edge. The
                ' bottom line is measured up from the bottom edge; for example, width 60 with
                ' BottomSelvage 1 puts it at y = -59.
                If udtLayout.TopSelvage > 0 Or udtLayout.TopSelvage > udtLayout.BottomSelvage Then
                    dpP1.X = 0 : dpP1.Y = -udtLayout.TopSelvage
                    dpP2.X = udtLayout.FLength : dpP2.Y = -udtLayout.TopSelvage
                    gActiveCAD.SetLineWidth(-1, 2) : gActiveCAD.SetLineType(-1, 18)
                    gActiveCAD.SetColor(-1, System.Drawing.Color.Blue)
                    AddLineBP(dpP1, dpP2)
                End If
                If udtLayout.BottomSelvage > 0 Then
                    dpP3.X = 0 : dpP3.Y = -(dTopSelv - udtLayout.BottomSelvage)
                    dpP4.X = udtLayout.FLength : dpP4.Y = -(dTopSelv - udtLayout.BottomSelvage)
                    gActiveCAD.SetLineWidth(-1, 2) : gActiveCAD.SetLineType(-1, 18)
                    gActiveCAD.SetColor(-1, System.Drawing.Color.Blue)
                    AddLineBP(dpP3, dpP4)
                End If
            Else
                '-- Foldline
                'Selvage
                If udtLayout.TopSelvage > 0 And udtLayout.TopSelvage > udtLayout.BottomSelvage Then
                    dpP1.X = 0 : dpP1.Y = -udtLayout.TopSelvage
                    dpP2.X = udtLayout.FLength : dpP2.Y = -udtLayout.TopSelvage
                    gActiveCAD.SetLineWidth(-1, 2) : gActiveCAD.SetLineType(-1, 18)
                    gActiveCAD.SetColor(-1, System.Drawing.Color.Blue)
                    AddLineBP(dpP1, dpP2)
                End If
                If udtLayout.BottomSelvage > 0 And udtLayout.BottomSelvage > udtLayout.TopSelvage Then
                    dpP1.X = 0 : dpP1.Y = -udtLayout.BottomSelvage
                    dpP2.X = udtLayout.FLength : dpP2.Y = -udtLayout.BottomSelvage
                    gActiveCAD.SetLineWidth(-1, 2) : gActiveCAD.SetLineType(-1, 18)
                    gActiveCAD.SetColor(-1, System.Drawing.Color.Blue)
                    AddLineBP(dpP1, dpP2)
                End If
            End If

            ' Color, width and line type are set back afterwards so later entities are not drawn
            ' with the selvage style.
            gActiveCAD.SetColor(-1, System.Drawing.Color.Blue)
            gActiveCAD.SetLineWidth(-1, 0)
            gActiveCAD.SetLineType(-1, 0)

            gActiveCAD.ZoomAllTool()

            ' The layout layer stays locked after drawing; EraseWalls unlocks it first, and
            ' DrawRectangle locks it again.
            gActiveCAD.SetLayerLock(lyLayout, True)


        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

#End Region

#Region "Erase/Text"

    ''' <summary>
    ''' Removes everything on the layout layer, including the outline and the Foldline label from
    ''' AddSpreadText. The filter is cleared at the end so later selections see all layers again.
    ''' The layer is left unlocked until the next DrawRectangle.
    ''' </summary>
    Friend Sub EraseWalls()
        Dim s As Boolean
        gActiveCAD.SetLayerLock(lyLayout, False)
        gActiveCAD.DeSelectAll()
        s = gActiveCAD.GetLayerHasData(lyLayout)

        If s = True Then
            s = gActiveCAD.SetSelectionFilter(-1, lyLayout, -1, -1, -1)
            If s = True Then gActiveCAD.SetSelectionFilterActive(True)
            s = gActiveCAD.SelectAll()
            If s = True Then
                gActiveCAD.EraseSelected()
            End If
        End If
        gActiveCAD.DeSelectAll()
        gActiveCAD.SetSelectionFilter(-1, -1, -1, -1, -1)
        gActiveCAD.SetSelectionFilterActive(False)
    End Sub

    ''' <summary>
    ''' Uses the same filter, select and erase sequence as EraseWalls, but on the text layer.
    ''' Afterwards the filter layer is set to Obj.Layer before the filter is switched off.
    ''' </summary>
    Friend Sub EraseText()
        Dim s As Boolean
        gActiveCAD.DeSelectAll()
        s = gActiveCAD.GetLayerHasData(lyText)

        If s = True Then
            s = gActiveCAD.SetSelectionFilter(-1, lyText, -1, -1, -1)
            If s = True Then gActiveCAD.SetSelectionFilterActive(True)
            s = gActiveCAD.SelectAll()
            If s = True Then
                gActiveCAD.EraseSelected()
            End If
        End If

        gActiveCAD.DeSelectAll()
        gActiveCAD.SetSelectionFilter(-1, Obj.Layer, -1, -1, -1)

        gActiveCAD.SetSelectionFilterActive(False)
    End Sub

#End Region

#Region "Utilities"


    ''' <summary>
    ''' Recalculates the length from the placed pieces, shows it in the yardage form, and then
    ''' redraws the layout in order: outline, then fold label, then stripes. This order keeps the
    ''' outline and stripes in step with the new FLength.
    ''' </summary>
    Friend Sub CurrentLength()
        Dim CurLength, CurSQYd As String : CurLength = "" : CurSQYd = ""

        Try

            udtLayout.MaxX = 0
            udtLayout.MaxX = CheckPieces()
            udtLayout.FLength = RoundNum(udtLayout.MaxX)

            ' FLength is in drawing units and dUnits converts it to display units. For imperial
            ' yards it divides by 36 directly, so drawing units are taken as inches: 72 gives 2.
            ' For metric, FLength times dUnits times 0.01 gives the larger unit; for example, 250
            ' display units gives 2.5.
            CurLength = CStr(RoundNum(udtLayout.FLength * udtGlobal.dUnits)) & " " & udtGlobal.sUnits
            Select Case udtGlobal.iUnits
                Case unInch '  imperial
                    CurSQYd = CStr(RoundNum(udtLayout.FLength / 36)) & " " & udtGlobal.sYdUnits
                Case unCM ' metric
                    CurSQYd = CStr(RoundNum(udtLayout.FLength * udtGlobal.dUnits * 0.01)) & " " & udtGlobal.sYdUnits
            End Select

            frmYardage.lblCurrLengthIns.Caption = "Current Length: " & CurLength & " / " & CurSQYd

            EraseWalls()
            EraseStripePlaid()
            DrawRectangle()

            AddSpreadText()

            If gbShowStripePlaid = True Then
                ' The stripe length is copied before redrawing so the stripes match the new fabric
                ' length.
                udtStripe.StripeFLength = udtLayout.FLength
                ShowStripePlaidOnLayout()
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Writes two text lines below the fabric outline on the text layer and replaces any earlier
    ''' text. FLength is taken from udtLayout.MaxX, so CheckPieces must have run first for the
    ''' figure to be current. Only unInch and unCM build a length string.
    ''' </summary>
    Friend Sub AddYardageText()
        Dim dLenOffset As Double

        Try

            Select Case udtLayout.SpreadType
                Case spreadFlat  ' Cut Yard
                    ' Places the text 2 units below the bottom edge. For example, FWidth 60 gives
                    ' y = -62 for a flat spread and y = -32 for a folded one.
                    dLenOffset = -(udtLayout.FWidth + 2)

                Case Else  ' Foldline
                    dLenOffset = -(udtLayout.FWidth / 2 + 2)

            End Select

            udtLayout.FLength = RoundNum(udtLayout.MaxX)

            If gActiveCAD.GetLayerHasData(lyText) = True Then EraseText()

            gActiveCAD.SetLayer(-1, lyText)
            gActiveCAD.SetTextAngle(-1, 0)
            gActiveCAD.SetTextHeight(-1, 1)
            Select Case udtGlobal.iUnits
                Case unInch
                    sMsg = "Fabric Length: "
                    TextString = sMsg & CStr(udtLayout.FLength) & " " & udtGlobal.sUnits
                    sMsg = "Fabric Length: "
                    TempLength = udtLayout.FLength / 36
                    TextString = TextString & "    " & sMsg & CStr(RoundNum(TempLength)) & " " & udtGlobal.sYdUnits

                Case unCM
                    sMsg = "Fabric Length: "
                    TempLength = udtLayout.FLength * udtGlobal.dUnits
                    TextString = sMsg & CStr(RoundNum(TempLength)) & " " & udtGlobal.sUnits
                    sMsg = "Fabric Length: "
                    TempLength = RoundNum(udtLayout.FLength * udtGlobal.dUnits * 0.01)
                    TextString = TextString & "    " & sMsg & CStr(TempLength) & " " & udtGlobal.sYdUnits
            End Select

            dpP0.X = 0
            dpP0.Y = dLenOffset
            AddTextBP(dpP0, TextString)
            'Width and Date
            TextString = "Fabric Width: " & CStr(udtLayout.DisplayWidth) & " " & udtGlobal.sUnits
            dpP0.X = 0
            ' A drop of 1.25 clears the first line's height of 1 and leaves a small gap.
            dpP0.Y = dpP0.Y - 1.25
            TextString = TextString & "    Date:  " & CStr(Today)
            AddTextBP(dpP0, TextString)
            ' The current layer is set back to Obj.Layer so later drawing does not land on the
            ' text layer.
            gActiveCAD.SetLayer(-1, Obj.Layer)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the label only for folded spreads, at (1, 1) just above the top edge, which is the
    ''' fold in that spread. It goes on the layout layer, so EraseWalls removes it along with the
    ''' outline. It also overwrites the global gsPieceName.
    ''' </summary>
    Friend Sub AddSpreadText()
        Try

            If udtLayout.SpreadType = spreadFolded Then
                'SpreadType - foldline
                Dim pPoint As Point2d
                pPoint.X = 1
                pPoint.Y = 1
                gsPieceName = "Foldline"
                gActiveCAD.SetTextAngle(-1, 0)
                gActiveCAD.SetTextHeight(-1, 1)
                gActiveCAD.SetLayer(-1, lyLayout)
                AddTextBP(pPoint, gsPieceName)
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

#End Region

End Module
