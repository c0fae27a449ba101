' Runs a tabbed help window where each tree view picks a topic, article, glossary term or settings
' entry. Each pick calls a generator, then the matching browser control loads the HTML file found
' at a fixed path, if that file exists. Switching tabs resets the toolbar, records the page in
' iTabSelected and loads a default page; the zoom and print buttons act on whatever that index
' names. Window geometry is clamped on load from udtGlobal and written back when the window closes
' or Done is clicked. The bIsLoading flag keeps tree selections made during setup from generating
' pages.
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraPrinting
Imports System.IO
Imports System.Diagnostics

Public Class frmHelp
    ''' <summary>
    ''' These paths are built from gsSystemPath when the form instance is created, so gsSystemPath
    ''' must already be set before the form is constructed.
    ''' </summary>
    Dim sGlossaryHTML As String = gsSystemPath & "\Contents\HTML\Glossary.htm"
    Dim sHelpCenterPath As String = gsSystemPath & "\Help\HelpCenter\"
    Dim sSettingsHTML As String = gsSystemPath & "\Contents\HTML\Settings.htm"

    Dim sDictItem As String
    Dim sHelpItem As String
    ''' <summary>
    ''' True only while Load runs; every AfterSelect handler that checks it exits early, so filling
    ''' the trees does not build pages.
    ''' </summary>
    Dim bIsLoading As Boolean

    Dim sMsg As String
    Dim iResponse As Integer
    Dim sArticleName As String
    ''' <summary>
    ''' Holds the page index the zoom and print buttons switch on; it is reset to 0 on each tab
    ''' change and stays 0 for the Help Center, Videos and RTF Viewer pages.
    ''' </summary>
    Dim bFullScreenMode As Boolean
    Dim sHTMLName As String
    ''' <summary>
    ''' Restores the saved size and position, fills every tree, and shows the default contents page
    ''' and the help center page.
    ''' </summary>
    Private Sub frmHelpView_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            bIsLoading = True
            gbShowHelp = True
            Me.Text = udtGlobal.ProgramTitle
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            ' Stored values below the limits are replaced: a saved width of 150 becomes 1000 and a
            ' height of 100 becomes 800.
            If udtGlobal.formHelpPt.X < 0 Then udtGlobal.formHelpPt.X = 200
            If udtGlobal.formHelpPt.Y < 0 Then udtGlobal.formHelpPt.Y = 200
            If udtGlobal.formHelpSize.Width < 200 Then udtGlobal.formHelpSize.Width = 1000
            If udtGlobal.formHelpSize.Height < 200 Then udtGlobal.formHelpSize.Height = 800
            udtGlobal.formHelpSize = New Size(udtGlobal.formHelpSize.Width, udtGlobal.formHelpSize.Height)
            udtGlobal.formHelpPt = New Point(udtGlobal.formHelpPt.X, udtGlobal.formHelpPt.Y)
            Location = udtGlobal.formHelpPt
            Size = udtGlobal.formHelpSize
            ' Small screens shrink the window to 100 pixels less than the display, whatever was
            ' restored. A display 1100 wide gives Width 1000; a display 768 high gives Height 668.
            If udtDisplay.Width < 1200 Then
                Width = udtDisplay.Width - 100
            End If
            If udtDisplay.Height < 825 Then
                Height = udtDisplay.Height - 100
            End If

            ' The control arrays are loaded before the Set*Tree calls, which come after them.
            LoadHelpControlArrays()

            SetStyleSettingsTree()
            SetContentsTree()
            SetIndexTree()
            SetGetFitTree()
            SetArticlesTree()
            SetVideosTree()
            SetGlossaryTree()
            ' The help page is generated before navigating, and the browser loads whatever file
            ' then sits at gsHelpHTML.
            GenerateHelpHTML(sHelpItem)
            If File.Exists(gsHelpHTML) Then
                webContents.Navigate(gsHelpHTML)
            End If

            sHTMLName = sHelpCenterPath & "helpcenter.html"
            If File.Exists(sHTMLName) Then
                webCenter.Navigate(sHTMLName)
            End If

            ' These debug tools appear only outside release mode; the non-release save path in
            ' btnPrint_ItemClick uses the same flag.
            If Not gbReleaseMode Then btnSave.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            If Not gbReleaseMode Then tabRTF.PageVisible = True
            If Not gbReleaseMode Then tabWebPrint.PageVisible = True

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        Finally
            ' Runs even when setup throws, so later tree selections are never left suppressed.
            bIsLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Saves the current geometry into udtGlobal, persists it with UpdateSettings, then disposes
    ''' the browsers, the rich-edit control and the form.
    ''' </summary>
    Private Sub frmHelp_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        gbShowHelp = False
        udtGlobal.formHelpSize.Width = Width
        udtGlobal.formHelpSize.Height = Height
        udtGlobal.formHelpPt.X = Location.X
        udtGlobal.formHelpPt.Y = Location.Y
        UpdateSettings()
        webContents.Dispose()
        webIndex.Dispose()
        webGlossary.Dispose()
        webFit.Dispose()
        webArticles.Dispose()
        webVideos.Dispose()
        rtfHelp.Dispose()
        Dispose()
    End Sub

    Private Sub tvSettings_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles tvSettings.AfterSelect
        If bIsLoading Then Exit Sub
        ' Node text is trimmed, so trailing spaces in a tree label do not reach the generator.
        sDictItem = Trim(tvSettings.SelectedNode.Text)
        GenerateSettingsHTML(sDictItem)
        ' When the generator leaves no file at sSettingsHTML, the browser is cleared to
        ' about:blank rather than keeping the previous entry.
        If File.Exists(sSettingsHTML) Then
            webSettings.Navigate(sSettingsHTML)
        Else
            'Doesn't see to be anything in the Index for this item
            webSettings.Navigate("about:blank")
        End If

    End Sub

    ''' <summary>
    ''' The Index and Contents trees share sHelpItem and gsHelpHTML, so the last selection in either
    ''' tree decides what that file holds.
    ''' </summary>
    Private Sub tvIndex_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles tvIndex.AfterSelect
        If bIsLoading Then Exit Sub
        sHelpItem = Trim(tvIndex.SelectedNode.Text)   'Text only, not image or member index
        GenerateHelpHTML(sHelpItem)
        If File.Exists(gsHelpHTML) Then
            webIndex.Navigate(gsHelpHTML)
        End If
    End Sub

    Private Sub tvContents_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles tvContents.AfterSelect
        If bIsLoading Then Exit Sub
        sHelpItem = Trim(tvContents.SelectedNode.Text)   'Text only, not image or member index
        GenerateHelpHTML(sHelpItem)
        If File.Exists(gsHelpHTML) Then
            webContents.Navigate(gsHelpHTML)
        End If
    End Sub

    ''' <summary>
    ''' The Articles and Get Fit trees both write sArticleName, which the print, RTF Viewer and save
    ''' paths later reuse as the current article.
    ''' </summary>
    Private Sub tvArticles_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles tvArticles.AfterSelect
        If bIsLoading Then Exit Sub
        sArticleName = Trim(tvArticles.SelectedNode.Text)   'Text only, not image or member index
        CreateArticle(sArticleName, False)
        If File.Exists(gsArticleHTML) Then
            webArticles.Navigate(gsArticleHTML)
        End If
    End Sub

    Private Sub tvFit_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles tvFit.AfterSelect
        If bIsLoading Then Exit Sub
        sArticleName = Trim(tvFit.SelectedNode.Text)   'Text only, not image or member index
        CreateArticle(sArticleName, False)
        If File.Exists(gsArticleHTML) Then
            webFit.Navigate(gsArticleHTML)
        End If
    End Sub

    ''' <summary>
    ''' Plays a video in the shell's default program for the file. The node Tag holds an integer ID
    ''' that GetVideoName turns into a file name under the Movies folder.
    ''' </summary>
    Private Sub tvVideos_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles tvVideos.AfterSelect
        Dim iID As Integer
        Dim sMovieName As String
        Dim sMoviePath As String = gsSystemPath & "\Movies\"

        Try
            If bIsLoading Then Exit Sub
            ' CInt throws if the Tag is empty or not numeric; the Catch passes that to
            ' GeneralError.
            iID = CInt(tvVideos.SelectedNode.Tag)  'Movie Name
            sMovieName = sMoviePath & GetVideoName(iID)
            ' A missing file produces a message box instead of a failed Process.Start.
            If Not File.Exists(sMovieName) Then
                sMsg = "The selected movie could not be found."
                CustomBox(sMsg, MsgStatus.ZeroStatus)
                Exit Sub
            End If
            Process.Start(sMovieName)

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try
    End Sub

    Private Sub tvGlossary_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles tvGlossary.AfterSelect
        If bIsLoading Then Exit Sub
        ' Unlike the other trees, the node text is passed untrimmed. sDictItem is shared with the
        ' settings tree, so the Sewing Dictionary tab regenerates whichever entry was picked last
        ' in either tree.
        sDictItem = tvGlossary.SelectedNode.Text
        GenerateGlossaryHTML(sDictItem, False)
        If File.Exists(sGlossaryHTML) Then
            webGlossary.Navigate(sGlossaryHTML)
        End If
    End Sub

    ''' <summary>
    ''' The three document buttons each open a file with its default shell program and do nothing if
    ''' the file is absent.
    ''' </summary>
    Private Sub btnHelpGuide_Click(sender As System.Object, e As System.EventArgs) Handles tbHelpGuide.ItemClick
        Dim sHelpFilePath As String = gsSystemPath & "\Help\PMHelp.pdf"
        If File.Exists(sHelpFilePath) Then
            Process.Start(sHelpFilePath)
        End If
    End Sub

    Private Sub tbMeasureGuide_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbMeasureGuide.ItemClick
        ' The file name is ProgramExt followed by Measures.pdf, inside the Help folder.
        Dim sMeasurePath As String = gsSystemPath & "\Help\" & udtGlobal.ProgramExt & "Measures.pdf"
        If File.Exists(sMeasurePath) Then
            Process.Start(sMeasurePath)
        End If
    End Sub

    Private Sub btnEUlA_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEUlA.ItemClick
        Dim sEULAPath As String = GetEULALink()
        If File.Exists(sEULAPath) Then
            Process.Start(sEULAPath)
        End If
    End Sub

    ''' <summary>
    ''' Saves geometry like FormClosing but persists it with UpdateConfigSettings, clears
    ''' gsHelpFlag, and disposes four of the browsers before the form itself.
    ''' </summary>
    Private Sub btnDone_Click(sender As System.Object, e As System.EventArgs) Handles tbDone.ItemClick
        udtGlobal.formHelpSize.Width = Width
        udtGlobal.formHelpSize.Height = Height
        udtGlobal.formHelpPt.X = Location.X
        udtGlobal.formHelpPt.Y = Location.Y
        UpdateConfigSettings()
        gbShowHelp = False
        gsHelpFlag = String.Empty
        webContents.Dispose()
        webIndex.Dispose()
        webArticles.Dispose()
        webFit.Dispose()
        Me.Dispose()
    End Sub

    Private Sub tbSupport_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbSupport.ItemClick
        ' Close runs FormClosing first, which saves and disposes this form; the support dialog
        ' then opens modally.
        Me.Close()
        frmTechSupport.ShowDialog()

    End Sub

    Dim iTabSelected As Integer
    ''' <summary>
    ''' Every tab change first disables printing and zoom and clears gbPrintDoc; each branch
    ''' re-enables only what its page supports. Print is enabled only when gbRetailMode is set.
    ''' </summary>
    Private Sub tabAll_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged
        ' Static so it remembers across calls whether Get Fit (3) or Articles (4) was shown last;
        ' the RTF Viewer branch uses it to pick which browser to refresh. It starts at 0, which
        ' matches neither.
        Static iFit As Integer
        Try
            gbPrintDoc = False
            tbPrint.Enabled = False
            btnZoomIn.Enabled = False
            btnZoomOut.Enabled = False
            chkWPM.Enabled = False

            iTabSelected = 0
            If e.Page Is tabAll.TabPages(0) Then   '---Help Center
                sHTMLName = sHelpCenterPath & "helpcenter.html"
                If File.Exists(sHTMLName) Then
                    webCenter.Navigate(sHTMLName)
                End If


            ElseIf e.Page Is tabAll.TabPages(1) Then   '---Contents
                iTabSelected = 1
                btnZoomIn.Enabled = True
                btnZoomOut.Enabled = True
                ' A fixed starting topic, passed with its trailing spaces. Tree handlers trim
                ' their text, but these tab defaults are not trimmed.
                sHelpItem = "PatternMaster Help   "
                GenerateHelpHTML(sHelpItem)
                If File.Exists(gsHelpHTML) Then
                    webContents.Navigate(gsHelpHTML)
                End If

            ElseIf e.Page Is tabAll.TabPages(2) Then   '---Help Index
                iTabSelected = 2
                btnZoomIn.Enabled = True
                btnZoomOut.Enabled = True
                ' An empty item is passed for the index page; the result depends on
                ' GenerateHelpHTML.
                sHelpItem = String.Empty
                GenerateHelpHTML(sHelpItem)
                If File.Exists(gsHelpHTML) Then
                    webIndex.Navigate(gsHelpHTML)
                End If

            ElseIf e.Page Is tabAll.TabPages(3) Then   '---Get Fit
                iTabSelected = 3
                iFit = 3
                tbPrint.Enabled = gbRetailMode
                btnZoomIn.Enabled = True
                btnZoomOut.Enabled = True
                sArticleName = "Get Fit "
                CreateArticle(sArticleName, False)
                If File.Exists(gsArticleHTML) Then
                    webFit.Navigate(gsArticleHTML)
                End If

            ElseIf e.Page Is tabAll.TabPages(4) Then   '---Articles
                iTabSelected = 4
                iFit = 4
                tbPrint.Enabled = gbRetailMode
                btnZoomIn.Enabled = True
                btnZoomOut.Enabled = True
                sArticleName = "Welcome  "
                CreateArticle(sArticleName, False)
                If File.Exists(gsArticleHTML) Then
                    webArticles.Navigate(gsArticleHTML)
                End If

            ElseIf e.Page Is tabAll.TabPages(5) Then   '---Videos
                ' This branch leaves iTabSelected at 0, so zoom focuses no browser and print
                ' builds nothing for this page.
                sHelpItem = ""
                GenerateHelpHTML(sHelpItem)
                If File.Exists(gsHelpHTML) Then
                    webVideos.Navigate(gsHelpHTML)
                End If

            ElseIf e.Page Is tabAll.TabPages(6) Then   '---Style Settings
                iTabSelected = 6
                btnZoomIn.Enabled = True
                btnZoomOut.Enabled = True
                sDictItem = String.Empty
                GenerateSettingsHTML(sDictItem)
                If File.Exists(sSettingsHTML) Then
                    webSettings.Navigate(sSettingsHTML)
                End If

            ElseIf e.Page Is tabAll.TabPages(7) Then   '---Sewing Dictionary
                iTabSelected = 7
                tbPrint.Enabled = gbRetailMode
                btnZoomIn.Enabled = True
                btnZoomOut.Enabled = True
                ' sDictItem is not reset here, so the glossary reopens on the last term chosen in
                ' the glossary or settings tree.
                GenerateGlossaryHTML(sDictItem, False)
                If File.Exists(sGlossaryHTML) Then
                    webGlossary.Navigate(sGlossaryHTML)
                End If

            ElseIf e.Page Is tabAll.TabPages(8) Then   '---RTF Viewer
                tbPrint.Enabled = gbRetailMode
                ' Rebuilds the current article with True, the same argument the print path uses,
                ' refreshes the last article browser, and loads the file into the rich-edit
                ' control with page style and a footer.
                CreateArticle(sArticleName, True)
                If File.Exists(gsArticleHTML) Then
                    If iFit = 4 Then webArticles.Navigate(gsArticleHTML)
                    If iFit = 3 Then webFit.Navigate(gsArticleHTML)
                    RTFLoadDocument(rtfHelp, gsArticleHTML)
                    SetRTFPageStyle(rtfHelp)
                    RTFAddPaginationFooter(rtfHelp, "", True)
                End If
            End If

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Evaluation mode is refused up front, even though the tab handlers already disable the button
    ''' outside retail mode.
    ''' </summary>
    Private Sub btnPrint_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles tbPrint.ItemClick
        If Not gbRetailMode Then
            sMsg = "This program is running in evaluation mode.  Printing has been disabled."
            CustomBox(sMsg, MsgStatus.ZeroStatus)
            Exit Sub
        End If
        Try
            Select Case iTabSelected
                ' Get Fit and Articles print the current article: it is rebuilt with True, loaded
                ' into webPrint and rtfHelp, given a footer titled with the article name, and sent
                ' to PrintRTFDocument.
                Case 3, 4
                    CreateArticle(sArticleName, True)
                    If File.Exists(gsArticleHTML) Then
                        webPrint.Navigate(gsArticleHTML)
                        RTFLoadDocument(rtfHelp, gsArticleHTML)
                        SetRTFPageStyle(rtfHelp)
                        RTFAddPaginationFooter(rtfHelp, sArticleName, True)
                        PrintRTFDocument(True, ctrlPrintLink)
                    End If

                ' The glossary is printed the same way, with an empty footer title.
                Case 7
                    GenerateGlossaryHTML(sDictItem, True)
                    If File.Exists(sGlossaryHTML) Then
                        webPrint.Navigate(sGlossaryHTML)
                        RTFLoadDocument(rtfHelp, sGlossaryHTML)
                        SetRTFPageStyle(rtfHelp)
                        RTFAddPaginationFooter(rtfHelp, String.Empty, True)
                        PrintRTFDocument(True, ctrlPrintLink)
                    End If

            End Select

            ' Outside release mode, each print also saves the rich-edit content as a .docx named
            ' after sArticleName, even when the glossary was printed.
            If Not gbReleaseMode Then
                Dim sPathName As String = gsSystemPath & "\Contents\Summary\" & sArticleName & ".docx"
                rtfHelp.SaveDocument(sPathName, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
            End If

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Focuses the browser for the recorded tab so the keystroke reaches it, then sends Ctrl+Plus.
    ''' For an unlisted index, no browser is focused and the key goes to whatever holds focus.
    ''' </summary>
    Private Sub btnZoomIn_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnZoomIn.ItemClick
        Try
            Select Case iTabSelected
                Case 1    'Contents
                    webContents.Focus()
                Case 2    'Index
                    webIndex.Focus()
                Case 3    'Fit
                    webFit.Focus()
                Case 4    'Articles
                    webArticles.Focus()
                Case 6    'Settings
                    webSettings.Focus()
                Case 7    'Sewing
                    webGlossary.Focus()
            End Select
            SendKeys.Send("^{+}")

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try
    End Sub

    Private Sub btnZoomOut_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnZoomOut.ItemClick
        Try
            Select Case iTabSelected
                Case 1    'Contents
                    webContents.Focus()
                Case 2    'Index
                    webIndex.Focus()
                Case 3    'Fit
                    webFit.Focus()
                Case 4    'Articles
                    webArticles.Focus()
                Case 6    'Settings
                    webSettings.Focus()
                Case 7    'Sewing
                    webGlossary.Focus()
            End Select
            ' Ctrl+Minus, the counterpart of the zoom-in key.
            SendKeys.Send("^-")

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes rtfHelp's current content to the Summary folder as Open XML, named after
    ''' sArticleName. An existing file of that name is overwritten if the save succeeds.
    ''' </summary>
    Private Sub btnSave_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSave.ItemClick
        Try
            Dim sPathName As String = gsSystemPath & "\Contents\Summary\" & sArticleName & ".docx"
            rtfHelp.SaveDocument(sPathName, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)
        End Try
    End Sub

End Class
