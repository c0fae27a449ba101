' Shows a style catalog in two ways: a grouped nav bar and an HTML page generated to a file and
' loaded in a browser control. A click in either place sets the shared garment type and style
' name, opens that style record, enables the patterns button and switches to the second tab. The
' HTML page reaches the form through ObjectForScripting and calls GetStyleName. The bIsLoading
' flag keeps the handlers idle while Load fills the controls. The catalog page is regenerated
' whenever the garment type or the expand setting changes.
Option Explicit On

Imports DevExpress.XtraNavBar
Imports System.IO

''' <summary>
''' ComVisible is required so that script in the browser control can call the form's public methods
''' through ObjectForScripting.
''' </summary>
<System.Runtime.InteropServices.ComVisible(True),
    System.Security.Permissions.PermissionSet(System.Security.Permissions.SecurityAction.Demand, Name:="FullTrust")>
Public Class frmWildStyles

    ''' <summary>
    ''' Starts as True so that LinkClicked and CheckedChanged ignore events raised while Load fills
    ''' the controls; the Finally block in Load clears it even if loading fails.
    ''' </summary>
    Private bIsLoading As Boolean = True
    Private sMsg As String
    Private iResponse As Integer

    ''' <summary>
    ''' Checked first in ExpandNavBar; while True, that method skips both the group expansion and
    ''' the HTML refresh.
    ''' </summary>
    Private bDoNotExpand As Boolean

    Private Sub frmWildStyles_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            bIsLoading = True

            Cursor = Cursors.WaitCursor

            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            'Set global form variables
            gsDrawFrontCAD = CAD2
            ' CAD2 and CAD3 are handed to shared globals so that shared code draws the front and
            ' back views into this form.
            gsDrawBackCAD = CAD3
            gsFormFlag = Name
            gsHelpFlag = Name

            ' Set to 0 before the catalog is built, the same value ExpandNavBar sets before it
            ' regenerates the HTML.
            giGarmentType = 0

            ' Style data is reset and loaded before the nav bar is built from it.
            ResetStyleName(True)
            LoadWildStylesStyleArrays()
            ResetStructures()

            'Load Wild Styles navbar
            LoadWildStylesNavBar()

            'Set up the front and back view CAD controls
            SetCADControls()

            'Get the HTML viewer control setup
            webCatalog.ObjectForScripting = Me
            webCatalog.ScriptErrorsSuppressed = True

            'Generate HTML and load the viewer
            GenerateWildStylesHTML()
            ' The browser navigates only if generation produced the file; otherwise it keeps its
            ' current content.
            If File.Exists(gsWildStylesHTML) = True Then
                webCatalog.Navigate(gsWildStylesHTML)
            End If

            ' Setting Checked raises CheckedChanged, which ignores it while bIsLoading is True, so
            ' ExpandNavBar is called explicitly below.
            chkExpand.Checked = udtGlobal.OpenExpand

            'Expand or collapse all groups
            ExpandNavBar()

            ' Cleared so that no style counts as selected when the form opens.
            udtStyle.StyleName = ""

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally
            Cursor = Cursors.Default
            frmMain.Cursor = Cursors.Default
            bIsLoading = False
        End Try

    End Sub

    Friend Sub ViewSelectedStyleRecord()
        WildStylesOpenStyleRecord()
    End Sub

    Private Sub btnDone_Click(sender As Object, e As EventArgs) Handles btnDone.ItemClick, btnHome.ItemClick
        WildStylesDoneBtn()
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
        frmHelp.BringToFront()
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnPatterns.ItemClick
        WildStylesOpenBtn()
    End Sub

    Private Sub tabAll_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabAll.SelectedPageChanged
        Try
            ' Only a switch back to the first tab regenerates the page, so it reflects the current
            ' garment type.
            If e.Page Is tabAll.TabPages(0) Then
                GenerateWildStylesHTML()
                If File.Exists(gsWildStylesHTML) = True Then
                    webCatalog.Navigate(gsWildStylesHTML)
                End If
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Private Sub navbarGarments_LinkClicked(sender As Object, e As NavBarLinkEventArgs) Handles navbarGarments.LinkClicked

        Try

            If Not bIsLoading Then

                ' The group's Tag holds the garment type and the item's Tag holds the style name;
                ' both are Object values converted implicitly.
                giGarmentType = e.Link.Group.Tag

                'Get the clicked item's tag
                'It contains the style name, not the item's caption
                udtStyle.StyleName = e.Link.Item.Tag

                Cursor = Cursors.WaitCursor

                'Show style
                If udtStyle.StyleName <> "" Then
                    ViewSelectedStyleRecord()
                    btnPatterns.Enabled = True
                    tabAll.SelectedTabPage = tabAll.TabPages(1)
                End If

            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Reached from page script, so it has no bIsLoading guard, unlike the nav bar handler.
    ''' </summary>
    Public Sub GetStyleName(sStyleName As String, iGarmentType As Integer)

        'This Sub is called from the embedded html code
        'that is dynamically created via modWildStyles.GenerateWildStylesHTML

        Try

            giGarmentType = iGarmentType

            'The style name comes from the clicked catalog entry
            udtStyle.StyleName = sStyleName

            'Show style
            If udtStyle.StyleName <> "" Then
                ViewSelectedStyleRecord()
                btnPatterns.Enabled = True
                tabAll.SelectedTabPage = tabAll.TabPages(1)
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub navbarGarments_MouseDown(sender As Object, e As MouseEventArgs) Handles navbarGarments.MouseDown

        Dim sGroupName As String
        Dim sGroup As String = ""

        Try
            'Expand categories while showing html
            Dim hitInfo As NavBarHitInfo = navbarGarments.CalcHitInfo(e.Location)

            ' A click that hits no group leaves sGroup empty, and nothing happens.
            If Not (hitInfo.Group Is Nothing) AndAlso Not (hitInfo.Group.Caption Is Nothing) Then
                sGroup = hitInfo.Group.Caption
            End If

            If sGroup <> "" Then
                sGroupName = hitInfo.Group.Caption
                giGarmentType = GetGarmentTypeForWildStyles(sGroupName)

                ' On a group caption, ExpandNavBar resets giGarmentType to 0, so the value is
                ' computed again before the HTML is generated.
                If hitInfo.HitTest = DevExpress.XtraNavBar.NavBarHitTest.GroupCaption Then
                    ExpandNavBar()
                    giGarmentType = GetGarmentTypeForWildStyles(sGroupName)
                    GenerateWildStylesHTML()
                    If File.Exists(gsWildStylesHTML) = True Then
                        webCatalog.Navigate(gsWildStylesHTML)
                    End If
                Else
                    ' Any other hit inside a group regenerates the page for that group's garment
                    ' type without changing expansion.
                    GenerateWildStylesHTML()
                    If File.Exists(gsWildStylesHTML) = True Then
                        webCatalog.Navigate(gsWildStylesHTML)
                    End If
                End If
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' Errors here are reported without a dialog.
            GeneralErrorNoDialog(sProcName, ex)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub chkExpand_CheckedChanged(sender As Object, e As EventArgs) Handles chkExpand.CheckedChanged
        If Not bIsLoading Then
            ' Saves the choice in udtGlobal.OpenExpand, which ExpandNavBar applies to every group.
            udtGlobal.OpenExpand = chkExpand.Checked
            ExpandNavBar()
        End If
    End Sub

    Private Sub ExpandNavBar()

        If bDoNotExpand = True Then Exit Sub

        Dim i As Integer

        For i = 0 To navbarGarments.Groups.Count - 1
            navbarGarments.Groups(i).Expanded = udtGlobal.OpenExpand
        Next i

        ' The catalog is rebuilt with garment type 0 after any expand or collapse.
        giGarmentType = 0
        GenerateWildStylesHTML()
        If File.Exists(gsWildStylesHTML) = True Then
            webCatalog.Navigate(gsWildStylesHTML)
        End If

        bDoNotExpand = False

    End Sub

    ''' <summary>
    ''' Puts both CAD views into preview mode with no construction points, handle points or scroll
    ''' bars.
    ''' </summary>
    Private Sub SetCADControls()

        CAD2.SetConstructionPoint(False)
        CAD2.SetPreviewMode(True)
        CAD2.ShowScrollBars(False)
        CAD2.SetHandlePoint(False)

        CAD3.SetConstructionPoint(False)
        CAD3.SetPreviewMode(True)
        CAD3.ShowScrollBars(False)
        CAD3.SetHandlePoint(False)

    End Sub

End Class
