''' <summary>
''' The undo rule for moves: the drawing's snapshot for a move is taken as the move begins, so one
''' Undo puts the moved piece back.
''' </summary>
Public Class UndoMoveTests

    ' A piece dragged with the mouse, then one Undo; the piece moved with MV (base point, second
    ' point), then one Undo: each time the piece is back where it was.
    <Fact>
    Public Sub Undo_AfterADragOrMV_PutsThePieceBack()
        Reset()
        RunOnUiThread(Sub()
                          Using drv As New FormDriver
                              StartProgram()
                              AddPiece(Main.CAD1, 0, 10, 20, 8)
                              Dim cad As CADEngine.NET.CADControl = Main.CAD1
                              Dim Mouse = Sub(sMethod As String, x As Double, y As Double)
                                              ' The drawing point on the control, in the part the scroll bars leave.
                                              Dim x0, y0, x1, y1 As Double
                                              cad.GetCurrentZoom(x0, y0, x1, y1)
                                              Dim w As Integer = cad.ClientSize.Width - cad.Controls.OfType(Of VScrollBar)().First().Width
                                              Dim h As Integer = cad.ClientSize.Height - cad.Controls.OfType(Of HScrollBar)().First().Height
                                              Dim e As New MouseEventArgs(MouseButtons.Left, 1, CInt((x - x0) / (x1 - x0) * w), CInt((y1 - y) / (y1 - y0) * h), 0)
                                              GetType(Control).GetMethod(sMethod, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(cad, {e})
                                          End Sub
                              Dim Left = Function() As Double
                                             Dim x0, y0, x1, y1 As Double
                                             cad.GetEntityExtents(Entities(cad)(0).Handle, x0, y0, x1, y1)
                                             Return x0
                                         End Function

                              cad.SetSelected(Entities(cad)(0).Handle, True)
                              Mouse("OnMouseDown", 10, 10)
                              Mouse("OnMouseMove", 13, 10)
                              Mouse("OnMouseUp", 13, 10)
                              Assert.Equal(3, Left(), 1)
                              Main.btnUndo.PerformClick()
                              Assert.Equal(0, Left(), 6)

                              cad.SetSelected(Entities(cad)(0).Handle, True)
                              For Each c As Char In "mv"
                                  GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(cad, {New KeyPressEventArgs(c)})
                              Next
                              cad.SetXYPoint(0, 0)
                              cad.SetXYPoint(5, 0)
                              Assert.Equal(5, Left(), 6)
                              Main.btnUndo.PerformClick()
                              Assert.Equal(0, Left(), 6)
                          End Using
                      End Sub)
    End Sub

End Class
