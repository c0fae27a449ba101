' Mirrors, copies and rotates the symbols in the current CAD selection. Each procedure walks the
' selection with FirstSelected and NextSelected on the shared gActiveCAD object. It acts only on
' items whose kind is eKindSymbol and skips every other item, then redraws once after the loop.
' Any exception is passed to GeneralError with the procedure name. CopyPattern and RotatePattern
' also set glCurrUserTool back to eSELECTTOOL when they finish.
Imports System.Reflection

Module modLayoutTools

    Friend Sub FlipVertical()
        'this procedure will flip the selected items vertically about the x-axis
        Dim Id As Long = -1
        Dim lKind As Long
        Dim bMore As Boolean
        Dim bpNewScale As modStructures.Point2d

        Try
            bMore = gActiveCAD.First(Id)
            bMore = gActiveCAD.FirstSelected(Id)
            ' The loop ends when NextSelected returns False; the value GetSymScale puts in bMore
            ' is overwritten before the loop test.
            Do While bMore = True
                lKind = gActiveCAD.GetKind(Id)
                If lKind = eKindSymbol Then
                    bMore = gActiveCAD.GetSymScale(Id, bpNewScale.X, bpNewScale.Y)
                    ' Only an exact -1 flips back to 1, and any other Y scale becomes -1. A symbol
                    ' at (2, 0.5) ends at (1, -1), and one at (1, -1) ends at (1, 1). X is reset
                    ' to 1 each time, which drops any horizontal mirror or stretch.
                    If bpNewScale.Y = -1 Then
                        bpNewScale.Y = 1
                    Else
                        bpNewScale.Y = -1
                    End If
                    bpNewScale.X = 1
                    Call SetSymbolScaleBP(Id, bpNewScale)
                End If
                bMore = gActiveCAD.NextSelected(Id)
            Loop
            gActiveCAD.RedrawTool()
        Catch ex As Exception

            Dim ProcName As String = MethodBase.GetCurrentMethod.Name
            Call GeneralError(ProcName, ex)

        End Try

    End Sub
    Friend Sub FlipHorizontal()
        'this procedure will flip the selected items horizontally about the y-axis
        Dim Id As Long = -1
        Dim lKind As Long
        Dim bMore As Boolean
        Dim bpNewScale As modStructures.Point2d

        Try
            bMore = gActiveCAD.First(Id)
            bMore = gActiveCAD.FirstSelected(Id)
            Do While bMore = True
                lKind = gActiveCAD.GetKind(Id)
                If lKind = eKindSymbol Then
                    bMore = gActiveCAD.GetSymScale(Id, bpNewScale.X, bpNewScale.Y)
                    ' Same toggle as FlipVertical but on X, with Y reset to 1.
                    If bpNewScale.X = -1 Then
                        bpNewScale.X = 1
                    Else
                        bpNewScale.X = -1
                    End If
                    bpNewScale.Y = 1
                    Call SetSymbolScaleBP(Id, bpNewScale)
                End If
                bMore = gActiveCAD.NextSelected(Id)
            Loop
            gActiveCAD.RedrawTool()
        Catch ex As Exception

            Dim ProcName As String = MethodBase.GetCurrentMethod.Name
            Call GeneralError(ProcName, ex)

        End Try
    End Sub

    Friend Sub CopyPattern()
        'this procedure will copy the selected items beside their originals
        Dim Id As Long = -1
        Dim lKind As Long
        Dim bMore As Boolean
        Dim bpCenter As modStructures.Point2d
        Dim bpOffsetPoint As modStructures.Point2d

        Try
            bMore = gActiveCAD.First(Id)
            bMore = gActiveCAD.FirstSelected(Id)
            Do While bMore = True
                lKind = gActiveCAD.GetKind(Id)
                ' The center is worked out for every selected item, but only symbols are copied.
                bMore = gActiveCAD.ComputeCenter(Id, bpCenter.X, bpCenter.Y)
                ' The copy target is 5 drawing units to the right of the center, so a center at
                ' (10, 4) gives (15, 4).
                bpOffsetPoint.X = bpCenter.X + 5
                bpOffsetPoint.Y = bpCenter.Y
                If lKind = eKindSymbol Then Call CopySelectedBP(bpCenter, bpOffsetPoint, 1)
                bMore = gActiveCAD.NextSelected(Id)
            Loop
            gActiveCAD.RedrawTool()
            glCurrUserTool = eSELECTTOOL

        Catch ex As Exception

            Dim ProcName As String = MethodBase.GetCurrentMethod.Name
            Call GeneralError(ProcName, ex)

        End Try
    End Sub

    Friend Sub RotatePattern(ByVal dAngle As Double)
        'this procedure will rotate the selected items by the given angle in degrees
        Dim Id As Long = -1
        Dim lKind As Long
        Dim bMore As Boolean
        Dim dSymAngle As Double

        Try
            bMore = gActiveCAD.First(Id)
            bMore = gActiveCAD.FirstSelected(Id)
            Do While bMore = True
                lKind = gActiveCAD.GetKind(Id)
                If lKind = eKindSymbol Then
                    dSymAngle = gActiveCAD.GetSymAngle(Id)
                    ' The argument is in degrees and is added in radians to the symbol's current
                    ' angle. Calling this with 90 twice turns a symbol a half turn.
                    dSymAngle += DEG2RAD(dAngle)
                    bMore = gActiveCAD.SetSymAngle(Id, dSymAngle)
                End If
                bMore = gActiveCAD.NextSelected(Id)
            Loop
            gActiveCAD.RedrawTool()
            glCurrUserTool = eSELECTTOOL

        Catch ex As Exception

            Dim ProcName As String = MethodBase.GetCurrentMethod.Name
            Call GeneralError(ProcName, ex)

        End Try
    End Sub

End Module
