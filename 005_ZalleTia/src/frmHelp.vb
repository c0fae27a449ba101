' Opens a help window that restores its saved position and size, fills the index and video trees,
' and shows help pages in three tabbed browsers. Choosing an index topic or a tab has
' GenerateYCHelpHTML write a page, and the matching browser goes to gsHelpHTML only if that file
' exists. Choosing a video opens a file from the Movies\Intro folder. bIsLoading stops the tree
' and checkbox handlers from acting during Load. The shared gbShowHelp flag is set on load and
' cleared when the form closes or on Done and Support.
Imports System.Windows.Forms
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraBars
Imports DevExpress.XtraTab
Imports IO = System.IO
Imports VB = Microsoft.VisualBasic
Imports System.Diagnostics

Public Class frmHelp

    Dim sHelpItem As String
    Dim bIsLoading, bFullScreenMode As Boolean
    Dim sHTMLName As String
    ''' <summary>
    ''' Built when the form object is created, so gsSystemPath must already be set by then.
    ''' </summary>
    ReadOnly sHelpCenterPath As String = gsSystemPath & "\Help\HelpCenter\"
    Dim iTabSelected As Integer

    Private Sub frmHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' While true, the AfterSelect and CheckedChanged handlers return at once. Finally
            ' clears it even if Load fails.
            bIsLoading = True
            gbShowHelp = True

            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            ' Negative saved coordinates become 200. Sizes of 200 or less, including zero, become
            ' 1000 by 800.
            If udtGlobal.formHelpPt.X < 0 Then udtGlobal.formHelpPt.X = 200
            If udtGlobal.formHelpPt.Y < 0 Then udtGlobal.formHelpPt.Y = 200

            If Not (udtGlobal.formHelpSize.Width > 200) Then udtGlobal.formHelpSize.Width = 1000
            If Not (udtGlobal.formHelpSize.Height > 200) Then udtGlobal.formHelpSize.Height = 800

            udtGlobal.formHelpSize = New Size(udtGlobal.formHelpSize.Width, udtGlobal.formHelpSize.Height)
            udtGlobal.formHelpPt = New Point(udtGlobal.formHelpPt.X, udtGlobal.formHelpPt.Y)
            Me.Location = udtGlobal.formHelpPt
            Me.Size = udtGlobal.formHelpSize

            'if the form is larger than the screen size than size it to 100 pixels less than the screen size
            If udtDisplay.Width < 1200 Then Me.Width = udtDisplay.Width - 100
            If udtDisplay.Height < 825 Then Me.Height = udtDisplay.Height - 100

            LoadHelpControlArrays()

            SetIndexTree()
            SetVideosTree()

            sHTMLName = sHelpCenterPath & "helpcenter.html"
            If IO.File.Exists(sHTMLName) Then
                webCenter.Navigate(sHTMLName)
            End If

        Catch ex As Exception
            Dim procName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(procName, ex)
        Finally
            bIsLoading = False
        End Try
    End Sub

    Private Sub frmHelp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        gbShowHelp = False
        Me.Dispose()
    End Sub

    Private Sub tvIndex_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvIndex.AfterSelect
        If bIsLoading Then Return
        ' The node text goes unchanged to GenerateYCHelpHTML as the topic.
        sHelpItem = tvIndex.SelectedNode.Text

        GenerateYCHelpHTML(sHelpItem)
        If IO.File.Exists(gsHelpHTML) Then
            webIndex.Navigate(gsHelpHTML)
        End If
    End Sub

    Private Sub btnHelpGuide_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbHelpGuide.ItemClick
        If IO.File.Exists(gsSystemPath & "\Help\PMHelp.pdf") Then Process.Start(gsSystemPath & "\Help\PMHelp.pdf")
    End Sub

    Private Sub btnDone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDone.ItemClick
        ' Copies the current window geometry into udtGlobal before UpdateConfigSettings, so the
        ' next Load restores it.
        udtGlobal.formHelpSize.Width = Me.Width
        udtGlobal.formHelpSize.Height = Me.Height
        udtGlobal.formHelpPt.X = Me.Location.X
        udtGlobal.formHelpPt.Y = Me.Location.Y

        Settings.UpdateConfigSettings()

        gbShowHelp = False
        gsHelpFlag = String.Empty
        Me.webIndex.Dispose()
        Me.Dispose()
    End Sub

    Private Sub chkWPM_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkWPM.CheckedChanged
        If bIsLoading Then Return
        ' Flips the flag rather than reading Checked, so it mirrors the box only from its
        ' unchecked starting state.
        bFullScreenMode = Not bFullScreenMode
    End Sub

    Private Sub tvVideos_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvVideos.AfterSelect
        Dim sVideoPath, sMovieCategoryPath As String
        sMovieCategoryPath = gsSystemPath & "\Movies\Intro\"

        Try

            If bIsLoading Then Return

            Dim sVideoName As String
            Dim iTag As Integer
            ' The node's Tag is converted with CInt to pick the video, so a non-numeric tag throws
            ' and is reported through GeneralError.
            iTag = CInt(tvVideos.SelectedNode.Tag)
            sVideoName = GetVideoName(iTag)
            sVideoPath = sMovieCategoryPath & sVideoName

            If Not IO.File.Exists(sVideoPath) Then
                CustomBox("The selected movie could not be found.", MsgBoxOk)
                Exit Sub
            End If

            ' Opens the file with the program the shell associates with its type.
            Process.Start(sVideoPath)

        Catch ex As Exception
            Dim procName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(procName, ex)
        End Try

    End Sub

    Private Sub tbSupport_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles tbSupport.ItemClick
        gbShowHelp = False
        ' The help form is disposed first, and the support dialog is then shown modally.
        Dispose()
        frmTechSupport.ShowDialog()
    End Sub

    Private Sub tabAll_SelectedPageChanged(ByVal sender As Object, ByVal e As TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged
        ' Every tab change disables the checkbox and resets iTabSelected to 0.
        chkWPM.Enabled = False
        iTabSelected = 0

        If e.Page Is tabAll.TabPages(0) Then
            sHTMLName = sHelpCenterPath & "helpcenter.html"
            If IO.File.Exists(sHTMLName) Then
                webCenter.Navigate(sHTMLName)
            End If

        ElseIf e.Page Is tabAll.TabPages(1) Then
            ' Clears any chosen topic so the index tab opens on the fixed topic passed below,
            ' trailing spaces included.
            sHelpItem = String.Empty

            GenerateYCHelpHTML("Yardage Calculator   ")
            If IO.File.Exists(gsHelpHTML) Then
                webIndex.Navigate(gsHelpHTML)
            End If

        ElseIf e.Page Is tabAll.TabPages(2) Then
            ' The videos tab builds its page from an empty topic and shows it in webVideos instead
            ' of webIndex.
            sHelpItem = ""
            GenerateYCHelpHTML(sHelpItem)
            If IO.File.Exists(gsHelpHTML) Then
                webVideos.Navigate(gsHelpHTML)
            End If
        End If

    End Sub
End Class
