' Runs the help window. On load it restores the saved window position and size from udtGlobal,
' using defaults where needed, then fills the contents, index and video trees and opens the help
' center page. Choosing a tree node builds or finds an HTML page through shared globals
' (gsHelpHTML, gsArticleHTML) and points that tab's browser at it. Toolbar buttons open PDF guides
' or movie files with the shell. bIsLoading makes the tree handlers ignore selections while the
' form fills, and gbShowHelp is true while the form is shown.
Option Explicit On

Imports DevExpress.Utils
Imports DevExpress.Utils.Animation
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Filtering
Imports DevExpress.XtraEditors.Filtering.Templates
Imports DevExpress.XtraTab
Imports System.Reflection
Imports System.IO

Public Class frmHelp
    Private sHelpItem As String
    Private bIsLoading As Boolean
    Private bFullScreenMode As Boolean
    Private sHTMLName As String
    ''' <summary>
    ''' This is built when the form object is created, so gsSystemPath must already hold the install
    ''' path by then.
    ''' </summary>
    ReadOnly sHelpCenterPath As String = gsSystemPath & "\Help\HelpCenter\"
    Private iTabSelected As Integer

    Private Sub frmHelpView_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Try
            ' The flag is set before the trees are filled, so AfterSelect events raised during
            ' filling are ignored. The Finally block clears it even if loading fails.
            bIsLoading = True
            gbShowHelp = True

            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            ' A negative position or a size of 200 or less counts as unset. For example, a saved
            ' width of 150 becomes 1000 and a saved X of -5 becomes 200.
            If udtGlobal.formHelpPt.X < 0 Then udtGlobal.formHelpPt.X = 200
            If udtGlobal.formHelpPt.Y < 0 Then udtGlobal.formHelpPt.Y = 200
            If udtGlobal.formHelpSize.Width <= 200 Then udtGlobal.formHelpSize.Width = 1000
            If udtGlobal.formHelpSize.Height <= 200 Then udtGlobal.formHelpSize.Height = 800

            udtGlobal.formHelpSize = New Size(udtGlobal.formHelpSize.Width, udtGlobal.formHelpSize.Height)
            udtGlobal.formHelpPt = New Point(udtGlobal.formHelpPt.X, udtGlobal.formHelpPt.Y)

            Me.Location = udtGlobal.formHelpPt
            Me.Size = udtGlobal.formHelpSize

            ' Each axis is checked on its own and only shrinks below the threshold. For example, a
            ' display 1024 wide gives a form width of 924, while the height is left alone on an
            ' 825-high display.
            If udtDisplay.Width < 1200 Then
                Me.Width = udtDisplay.Width - 100
            End If
            If udtDisplay.Height < 825 Then
                Me.Height = udtDisplay.Height - 100
            End If

            LoadHelpControlArrays()

            SetContentsTree()
            SetIndexTree()
            SetVideosTree()

            ' The help center page is shown only if the file is there; a missing file leaves the
            ' browser blank and gives no message.
            sHTMLName = sHelpCenterPath & "helpcenter.html"
            If File.Exists(sHTMLName) Then
                Me.webCenter.Navigate(sHTMLName)
            End If

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            bIsLoading = False
        End Try

    End Sub

    Private Sub frmHelpView_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        gbShowHelp = False
        Me.Dispose()
    End Sub

    Private Sub tvIndex_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles tvIndex.AfterSelect
        If bIsLoading = False Then
            sHelpItem = tvIndex.SelectedNode.Text
            ' After the call the page is read from the path in gsHelpHTML; if that file does not
            ' exist the index browser keeps its current page.
            GeneratePEHelpHTML(sHelpItem)
            If IO.File.Exists(gsHelpHTML) Then
                Me.webIndex.Navigate(gsHelpHTML)
            End If
        End If
    End Sub

    Private Sub tvContents_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles tvContents.AfterSelect
        If bIsLoading = False Then
            ' The node's visible text is used as the article name, so the tree labels must match
            ' the names CreateArticle accepts.
            Dim sArticleName = tvContents.SelectedNode.Text
            CreateArticle(sArticleName, False)
            If IO.File.Exists(gsArticleHTML) Then
                Me.webContents.Navigate(gsArticleHTML)
            End If
        End If
    End Sub

    Private Sub btnHelpGuide_Click(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbHelpGuide.ItemClick
        ' If the PDF is missing, nothing happens. Otherwise the shell opens it with whatever
        ' program the system links to PDF files.
        If File.Exists(gsSystemPath & "\Help\PMHelp.pdf") Then
            Process.Start(gsSystemPath & "\Help\PMHelp.pdf")
        End If
    End Sub

    Private Sub tbPEHelpGuide_ItemClick(sender As Object, e As ItemClickEventArgs) Handles tbPEHelpGuide.ItemClick
        If File.Exists(gsSystemPath & "\Help\PEHelp.pdf") Then
            Process.Start(gsSystemPath & "\Help\PEHelp.pdf")
        End If
    End Sub

    Private Sub btnPETutorials_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnPETutorials.ItemClick
        If File.Exists(gsSystemPath & "\Help\PETutorials.pdf") Then
            Process.Start(gsSystemPath & "\Help\PETutorials.pdf")
        End If
    End Sub

    Private Sub btnLessons_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnLessons.ItemClick
        If File.Exists(gsSystemPath & "\Help\PEProject.pdf") Then
            Process.Start(gsSystemPath & "\Help\PEProject.pdf")
        End If
    End Sub

    Private Sub tvVideos_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles tvVideos.AfterSelect
        Dim sMovieName As String
        Dim sMoviePath As String = gsSystemPath & "\Movies\"

        Try
            If bIsLoading = False Then
                Dim sMovie As Integer
                ' The node Tag holds the video number. A Tag that cannot be converted to an
                ' integer throws, and the Catch block passes the error to GeneralError.
                sMovie = CInt(tvVideos.SelectedNode.Tag)
                sMovieName = sMoviePath & GetVideoName(sMovie)
                ' A missing movie file shows a message and stops before the shell is asked to open
                ' it.
                If Not File.Exists(sMovieName) Then
                    CustomBox("The selected movie could not be found.", MsgBoxOk)
                    Exit Sub
                End If

                Process.Start(sMovieName)
            End If
        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles tbDone.ItemClick
        ' The current size and position are saved to the settings, so the next load opens the
        ' window where it was left.
        udtGlobal.formHelpSize.Width = Me.Width
        udtGlobal.formHelpSize.Height = Me.Height
        udtGlobal.formHelpPt.X = Me.Location.X
        udtGlobal.formHelpPt.Y = Me.Location.Y

        Settings.UpdateConfigSettings()

        gbShowHelp = False
        gsHelpFlag = String.Empty
        ' Both browser controls are disposed before the form itself.
        Me.webContents.Dispose()
        Me.webIndex.Dispose()
        Me.Dispose()
    End Sub

    Private Sub chkWPM_CheckedChanged(sender As Object, e As EventArgs) Handles chkWPM.CheckedChanged
        'SET FULLSCREEN TO OPPOSITE 
        If bIsLoading = False Then
            ' Each change made by the user flips the flag, so two changes bring it back to where
            ' it started.
            bFullScreenMode = Not bFullScreenMode
        End If
    End Sub

    Private Sub tbSupport_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbSupport.ItemClick
        ' The help form is disposed before the support dialog opens, so help does not stay open
        ' behind it.
        gbShowHelp = False
        Me.Dispose()
        frmTechSupport.ShowDialog()
    End Sub

    Private Sub tabAll_SelectedPageChanged(sender As Object, e As TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged
        'CHANGE THE DISPLAY OF THE HELP SCREENS
        Me.chkWPM.Enabled = False
        ' Every tab change disables chkWPM and resets iTabSelected to 0 before the page is
        ' checked.
        iTabSelected = 0
        If e.Page Is Me.tabAll.TabPages(0) Then
            'Help Center
            sHTMLName = sHelpCenterPath & "helpcenter.html"
            If File.Exists(sHTMLName) Then
                Me.webCenter.Navigate(sHTMLName)
            End If

            Exit Sub
        End If

        If e.Page Is Me.tabAll.TabPages(1) Then
            ' With an empty item the generated page has no topic chosen, and that page is shown in
            ' this tab's browser.
            sHelpItem = String.Empty
            GeneratePEHelpHTML(sHelpItem)
            If File.Exists(gsHelpHTML) Then
                Me.webContents.Navigate(gsHelpHTML)
            End If

            Exit Sub
        End If

        If e.Page Is Me.tabAll.TabPages(2) Then
            sHelpItem = String.Empty
            GeneratePEHelpHTML(sHelpItem)
            If File.Exists(gsHelpHTML) Then
                Me.webIndex.Navigate(gsHelpHTML)
            End If

            Exit Sub
        End If

        If e.Page Is Me.tabAll.TabPages(3) Then
            sHelpItem = ""
            GeneratePEHelpHTML(sHelpItem)
            If File.Exists(gsHelpHTML) Then
                Me.webVideos.Navigate(gsHelpHTML)
            End If
        End If
    End Sub

End Class
