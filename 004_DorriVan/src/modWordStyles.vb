Option Explicit On

Imports DevExpress.XtraRichEdit.API.Native

''' <summary>
''' The named text styles of the program's Word documents (summaries, charts, yardage reports):
''' udtGuideText holds the fonts, sizes, colours, dividers and margins, set once at start-up; the
''' Add*Styles routines register the paragraph and character styles built from it, and
''' SetCharacterStyles applies one by name to a range of the document being built (doc).
''' </summary>
Module modWordStyles

    ''' <summary>
    ''' One named style: font, size, colour and weight.
    ''' </summary>
    Private Structure WordStyle
        Dim FontName As String
        Dim FontSize As Single
        Dim ForeColor As Color
        Dim Bold As Boolean
        Dim Italic As Boolean
    End Structure

    Private ReadOnly dictStyles As New Dictionary(Of String, WordStyle)(StringComparer.OrdinalIgnoreCase)

    Private Sub AddStyle(ByVal sName As String, ByVal sFont As String, ByVal nSize As Single, ByVal cColor As Color, ByVal bBold As Boolean, Optional ByVal bItalic As Boolean = False)
        Dim style As WordStyle
        style.FontName = sFont
        style.FontSize = nSize
        style.ForeColor = cColor
        style.Bold = bBold
        style.Italic = bItalic
        dictStyles(sName) = style
    End Sub

    ''' <summary>
    ''' Start-up: the fonts, sizes, colours, dividers, margins and bullet of the program's documents.
    ''' </summary>
    Friend Sub SetWordCharacterStyles()
        With udtGuideText
            .IncludeSectionDividers = True
            .SectionDividerStyle = "_"
            .iSectionDividerStyle = 1
            .cSectionDividerColor = Color.SteelBlue
            .SectionDividerFontSize = 8

            .IncludeImageDividers = True
            .ImageDividerStyle = "."
            .iImageDividerStyle = 1
            .cImageDividerColor = Color.Silver
            .ImageDividerFontSize = 8

            'inches, or millimetres when iUnits is 1 (SetRTFPageStyle)
            If udtGlobal.iUnits = 1 Then
                .marginLeft = 20 : .marginRight = 20 : .marginTop = 20 : .marginBottom = 20
            Else
                .marginLeft = 0.75 : .marginRight = 0.75 : .marginTop = 0.75 : .marginBottom = 0.75
            End If

            .sSectionTitleFont = "Verdana"
            .sStepTitleFont = "Verdana"
            .sStepLabelFont = "Verdana"
            .sBodyFont = "Verdana"
            .sTableBodyFont = "Verdana"
            .sImageCaptionFont = "Verdana"
            .sBulletFont = "Symbol"

            .iCaptionLocation = 1

            .SectionTitleFontSize = 14
            .StepTitleFontSize = 12
            .StepLabelFontSize = 10
            .BodyFontSize = 10
            .TableBodyFontSize = 10
            .ImageCaptionFontSize = 9
            .BulletFontSize = 10

            .cSectionTitleColor = Color.SteelBlue
            .cStepTitleColor = Color.DimGray
            .cStepLabelColor = Color.Black
            .cTableBodyColor = Color.Black
            .cBodyColor = Color.Black
            .cImageCaptionColor = Color.DimGray
            .cBulletColor = Color.SteelBlue

            .BulletSymbol = SymFilledCircle
        End With
    End Sub

    ''' <summary>
    ''' Registers the paragraph styles: section and step titles, step labels, body text, captions
    ''' and bullets.
    ''' </summary>
    Friend Sub AddParagraphStyles()
        With udtGuideText
            AddStyle("SectionTitle", .sSectionTitleFont, .SectionTitleFontSize, .cSectionTitleColor, True)
            AddStyle("StepTitle", .sStepTitleFont, .StepTitleFontSize, .cStepTitleColor, True)
            AddStyle("BodyText", .sBodyFont, .BodyFontSize, .cBodyColor, False)
            AddStyle("ImageCaption", .sImageCaptionFont, .ImageCaptionFontSize, .cImageCaptionColor, False, True)
            AddStyle("Bullet", .sBulletFont, .BulletFontSize, .cBulletColor, False)
        End With
    End Sub

    ''' <summary>
    ''' Registers the character styles: step labels, table text, the dividers and table cell dividers.
    ''' </summary>
    Friend Sub AddCharacterStyles()
        With udtGuideText
            AddStyle("StepLabel", .sStepLabelFont, .StepLabelFontSize, .cStepLabelColor, True)
            AddStyle("TableBodyStyle", .sTableBodyFont, .TableBodyFontSize, .cTableBodyColor, False)
            AddStyle("TableCellDividerStyle", .sTableBodyFont, .SectionDividerFontSize, .cSectionDividerColor, False)
            AddStyle("SectionDivider", .sBodyFont, .SectionDividerFontSize, .cSectionDividerColor, False)
            AddStyle("ImageDivider", .sBodyFont, .ImageDividerFontSize, .cImageDividerColor, False)
        End With
    End Sub

    ''' <summary>
    ''' Gives the text of range the font, size, colour and weight of the named style (a name not
    ''' registered leaves the text as it is).
    ''' </summary>
    Friend Sub SetCharacterStyles(ByVal range As DocumentRange, ByVal sStyleName As String)
        Dim style As WordStyle
        If range Is Nothing OrElse Not dictStyles.TryGetValue(sStyleName, style) Then Exit Sub

        Dim cp As CharacterProperties = doc.BeginUpdateCharacters(range)
        cp.FontName = style.FontName
        cp.FontSize = style.FontSize
        cp.ForeColor = style.ForeColor
        cp.Bold = style.Bold
        cp.Italic = style.Italic
        doc.EndUpdateCharacters(cp)
    End Sub

End Module
