' Handles the style browsing form. Opening a style record redraws its front and back views and
' preview. Done returns to the screen chosen by the navigation flags, and Open hands the selected
' style to OpenPatterns.
Imports System.IO

Module modWildStylesForm

    Friend Sub WildStylesLoadForm()
    End Sub
    ''' <summary>
    ''' Clears the previous style's text and picture first, so nothing stale stays on screen if
    ''' loading fails. The Finally block restores the cursor on every path.
    ''' </summary>
    Friend Sub WildStylesOpenStyleRecord()
        Try
            udtStyle.Description = String.Empty
            udtStyle.StylePic = String.Empty
            frmWildStyles.picFront.Image = Nothing
            frmWildStyles.txtStyleDescription.Text = String.Empty
            ' Lets the cleared picture and text repaint before the slow drawing work begins.
            Application.DoEvents()
            frmMain.Cursor = Cursors.WaitCursor
            CAD2.ClearDrawing()
            CAD2.RedrawTool()

            CAD3.ClearDrawing()
            CAD3.RedrawTool()

            'We have to reload defaults for drawings that change
            LoadFitDefaultsRecord(giGarmentType)
            LoadDesignDefaultsRecord(giGarmentType)
            ' Garment types not listed here load no length values.
            Select Case giGarmentType
                Case 2, 4, 7 ' sheath
                    GetSheathLength()
                    GetSleeveLength()

                Case 5, 6
                    GetPantLength()
                Case 3 'skirt
                    GetSkirtLength()
                    GetSleeveLength()

                Case 8
                    GetSkirtLength()
            End Select
            LoadWildStylesRecord()
            LoadDrawingSymbolFiles()

            Dim sFile As String = gsSystemPath & "\Drawings\Images\" & udtStyle.StyleName & ".png"
            ' The preview is optional; without a matching PNG the picture box stays empty.
            If File.Exists(sFile) Then frmWildStyles.picFront.Load(sFile)
            frmWildStyles.txtStyleDescription.Text = udtStyle.Description
            CAD2.ZoomAllTool()
            CAD3.ZoomAllTool()

        Catch ex As Exception
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(s, ex)
        Finally
            frmMain.Cursor = Cursors.Default
        End Try
    End Sub
    Friend Sub WildStylesDoneBtn()

        gbHideForm = False
        ' Going back to a previous style screen restores giGarmentType from giTempGarmentType.
        ' Otherwise, an empty flag or this form's own name falls back to frmWelcome.
        If GetPreviousStyleScreenFlag() Then
            giGarmentType = giTempGarmentType
            gsFormFlag = GetFormNameForCreateStyle()
        Else
            If gsFormFlag = String.Empty Or gsFormFlag = "frmWildStyles" Then gsFormFlag = "frmWelcome"
        End If
        frmWildStyles.Dispose()
        ShowForm()

    End Sub
    Friend Sub WildStylesOpenBtn()

        ' An empty StyleName means no style is selected, so the user is prompted and the form
        ' stays open.
        If udtStyle.StyleName = String.Empty Then
            Dim s As String = "Please select a style to open."
            CustomBox(s, MsgBoxOk)

        Else
            gbLoadStyle = True
            gbHideForm = False
            gbOpenStyle = False
            ' The form is disposed and settings are saved before OpenPatterns runs.
            frmWildStyles.Dispose()
            UpdateSettings()
            OpenPatterns()
        End If


    End Sub

End Module
