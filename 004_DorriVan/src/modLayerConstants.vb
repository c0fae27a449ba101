Option Explicit On

''' <summary>
''' Colours and layer numbers of the pattern pieces. Each piece is drawn on its layer in its own
''' colour; AddSeams and the selection filters pick a piece by layer and colour, so no two piece
''' colours may be the same, and the seam allowance colour (colSeams) differs from all of them.
''' Markings, text, grainlines and mirror lines use near-black shades as in the pattern editor.
''' </summary>
Module modLayerConstants

    'Layer numbers passed to gActiveCAD.SetLayer (upper front, upper side front, upper back, upper side back)
    Friend Const NLayer100 As Integer = 100
    Friend Const NLayer102 As Integer = 102
    Friend Const NLayer104 As Integer = 104
    Friend Const NLayer105 As Integer = 105

    'Markings (near-black, as 003 modAAConvert)
    Friend colSeams As System.Drawing.Color = System.Drawing.Color.Black
    Friend colText As System.Drawing.Color = System.Drawing.Color.FromArgb(3, 3, 3)
    Friend colMarking As System.Drawing.Color = System.Drawing.Color.FromArgb(3, 3, 3)
    Friend colMirror As System.Drawing.Color = System.Drawing.Color.FromArgb(5, 5, 5)
    Friend colGrainline As System.Drawing.Color = System.Drawing.Color.FromArgb(5, 5, 5)
    Friend colDartLeg As System.Drawing.Color = System.Drawing.Color.FromArgb(7, 7, 7)

    'Upper pieces
    Friend colUFront As System.Drawing.Color = System.Drawing.Color.Blue
    Friend colUCFront As System.Drawing.Color = System.Drawing.Color.RoyalBlue
    Friend colUSFront As System.Drawing.Color = System.Drawing.Color.DodgerBlue
    Friend colUSSFront As System.Drawing.Color = System.Drawing.Color.SteelBlue
    Friend colUBack As System.Drawing.Color = System.Drawing.Color.Red
    Friend colUCBack As System.Drawing.Color = System.Drawing.Color.Firebrick
    Friend colUSBack As System.Drawing.Color = System.Drawing.Color.OrangeRed
    Friend colUSSBack As System.Drawing.Color = System.Drawing.Color.IndianRed

    'Lower pieces
    Friend colLFront As System.Drawing.Color = System.Drawing.Color.DarkGreen
    Friend colLCFront As System.Drawing.Color = System.Drawing.Color.SeaGreen
    Friend colLSFront As System.Drawing.Color = System.Drawing.Color.ForestGreen
    Friend colLSSFront As System.Drawing.Color = System.Drawing.Color.OliveDrab
    Friend colLBack As System.Drawing.Color = System.Drawing.Color.Purple
    Friend colLCBack As System.Drawing.Color = System.Drawing.Color.DarkMagenta
    Friend colLSBack As System.Drawing.Color = System.Drawing.Color.MediumPurple
    Friend colLSSBack As System.Drawing.Color = System.Drawing.Color.DarkOrchid

    'Yokes
    Friend colYFront As System.Drawing.Color = System.Drawing.Color.Teal
    Friend colYSFront As System.Drawing.Color = System.Drawing.Color.CadetBlue
    Friend colYBack As System.Drawing.Color = System.Drawing.Color.Maroon
    Friend colYSBack As System.Drawing.Color = System.Drawing.Color.Sienna

    'Facings
    Friend colFacingFront As System.Drawing.Color = System.Drawing.Color.DarkCyan
    Friend colFacingSideFront As System.Drawing.Color = System.Drawing.Color.DarkTurquoise
    Friend colFacingBack As System.Drawing.Color = System.Drawing.Color.Chocolate
    Friend colFacingSideBack As System.Drawing.Color = System.Drawing.Color.Peru

    'Sleeves, collars and the rest
    Friend colSleeve As System.Drawing.Color = System.Drawing.Color.DarkOrange
    Friend colUSleeve As System.Drawing.Color = System.Drawing.Color.DarkGoldenrod
    Friend colUCollar As System.Drawing.Color = System.Drawing.Color.DeepPink
    Friend colCollarPlacket As System.Drawing.Color = System.Drawing.Color.MediumVioletRed
    Friend colWaistband As System.Drawing.Color = System.Drawing.Color.SaddleBrown
    Friend colBWaistband As System.Drawing.Color = System.Drawing.Color.RosyBrown
    Friend colRuffle As System.Drawing.Color = System.Drawing.Color.HotPink
    Friend colStraps As System.Drawing.Color = System.Drawing.Color.SlateBlue

End Module
