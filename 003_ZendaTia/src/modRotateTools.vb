' Mirrors the selected objects about a horizontal or vertical line through the centre of their
' zoomed extent, chosen by the current user tool. It then restores the previous zoom and clears
' the selection and tool state.
Option Explicit On

Module modRotateTools

#Region "Flip Tools"

    Friend Sub FlipSelected()
        Dim P1 As Point2d, P2 As Point2d, P3 As Point2d, P4 As Point2d

        Try
            gActiveCAD.ZoomSelectedTool()
            GetCurrentZoomBP(P1, P2)

            ' Centre of the zoomed box, for example P1 (0,0) and P2 (10,4) give P3 (5,2).
            P3.X = P1.X + ((P2.X - P1.X) / 2)
            P3.Y = P1.Y + ((P2.Y - P1.Y) / 2)

            ' Tool 2083 puts the axis horizontal through P3 and tool 2089 puts it vertical. A
            ' second point one unit away is all MirrorSelectedBP needs to fix the line.
            Select Case glCurrUserTool
                Case 2083
                    P4.X = P3.X + 1
                    P4.Y = P3.Y

                Case 2089
                    P4.X = P3.X
                    P4.Y = P3.Y + 1
            End Select

            MirrorSelectedBP(P3, P4, False)
            gActiveCAD.ZoomPreviousTool()
            gActiveCAD.DeSelectAll()
            gActiveCAD.AbortOperation()
            ' Keeps the finished tool as the previous one, then clears the current tool and the
            ' command label.
            glPrevUserTool = glCurrUserTool
            glCurrUserTool = 0
            frmPatterns.lblCmd.Text = String.Empty

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

#End Region

End Module
