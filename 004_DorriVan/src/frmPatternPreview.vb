Imports System.Reflection

''' <summary>
''' The designer's pattern preview: the current style's patterns drafted and laid out in CADAll, as
''' the print and save screens lay them out. It is shown with ShowDialog on one instance, so the
''' layout is built each time it becomes visible.
''' </summary>
Public Class frmPatternPreview

    Private Sub frmPatternPreview_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            LoadPatternPreviewArrays()

            CADAll.SetConstructionPoint(False)
            CADAll.SetHandlePoint(False)

            gbTorsoFile = False
            gbCollarFile = False
            gbSleeveFile = False
            gbPocketFile = False
            gbLowerFile = False
            gbFacingFile = False
            CreatePatternFiles()
            OpenStyle()
            CADAll.DelayZoomAllTool(10)
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
