' Holds the state the word-processing helpers share. A settings structure covers dividers,
' margins, fonts, sizes and colours. A module-level RichEditDocumentServer supplies the doc the
' helpers write to, and integer codes cover bullets, alignment and table lines. The print routines
' reassign doc to their own server's document before building, so the helpers write to whichever
' document was assigned last.
Option Explicit On
Option Strict On
Option Infer Off

Imports DevExpress.Drawing
Imports DevExpress.Office.Drawing
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native

Module modWordGlobals

	' Text settings for word processing
	Friend Structure NewGuideTextSettings
		Dim IncludeSectionDividers As Boolean
		Dim SectionDividerStyle As String
		Dim iSectionDividerStyle As Integer
		Dim cSectionDividerColor As Color
		Dim SectionDividerFontSize As Single

		Dim IncludeImageDividers As Boolean
		Dim ImageDividerStyle As String
		Dim iImageDividerStyle As Integer
		Dim cImageDividerColor As Color
		Dim ImageDividerFontSize As Single

		Dim marginLeft As Single
		Dim marginRight As Single
		Dim marginTop As Single
		Dim marginBottom As Single

		Dim sSectionTitleFont As String
		Dim sStepTitleFont As String
		Dim sStepLabelFont As String
		Dim sBodyFont As String
		Dim sTableBodyFont As String
		Dim sImageCaptionFont As String
		Dim sBulletFont As String

		Dim iCaptionLocation As Integer

		Dim SectionTitleFontSize As Single
		Dim StepTitleFontSize As Single
		Dim StepLabelFontSize As Single
		Dim BodyFontSize As Single
		Dim TableBodyFontSize As Single
		Dim ImageCaptionFontSize As Single
		Dim BulletFontSize As Single

		Dim cSectionTitleColor As Color
		Dim cStepTitleColor As Color
		Dim cStepLabelColor As Color
		Dim cTableBodyColor As Color
		Dim cBodyColor As Color
		Dim cImageCaptionColor As Color
		Dim cBulletColor As Color

		Dim BulletSymbol As Integer
	End Structure


	Friend wordProcessor As New DevExpress.XtraRichEdit.RichEditDocumentServer
	Friend doc As API.Native.Document = wordProcessor.Document

    Friend udtGuideText As NewGuideTextSettings

	''' <summary>
	''' Bullet symbols are kept as integer character codes so that BulletSymbol can hold one of
	''' them.
	''' </summary>
	Friend Const SymCaret As Integer = &H3E
	Friend Const SymStar As Integer = &H2A
	Friend Const SymPlus As Integer = &H2B
	Friend Const SymArrow As Integer = &HBB
	Friend Const SymOpenCircle As Integer = &H6F
	Friend Const SymWave As Integer = &H7E
	Friend Const SymFilledCircle As Integer = &HB7

	''' <summary>
	''' The alignment codes start at 1, so 0 matches none of them.
	''' </summary>
	Friend Const iAlignLeft As Integer = 1
	Friend Const iAlignCenter As Integer = 2
	Friend Const iAlignRight As Integer = 3
	Friend Const iAlignJustify As Integer = 4

	Friend Const iTableLineStyleNone As Integer = 0
	Friend Const iTableLineStyleSingle As Integer = 1
	Friend Const iTableLineStyleDashed As Integer = 5

End Module
