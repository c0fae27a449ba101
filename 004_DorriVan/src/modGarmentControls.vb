Option Explicit On

Imports System.Reflection

''' <summary>
''' Fills the controls of a garment screen (once ShowForm has bound them into the shared control
''' arrays): each screen's drop-down lists come from the common loaders of modCommonComboBoxes for the
''' parts that garment has, set to the current settings; the toolbar buttons get their tips.
''' </summary>
Module modGarmentControls

    Friend Sub LoadSloperComboBoxes()
        LoadSeamsCombo()
        LoadUpperComboBoxes()
        LoadShoulderComboBoxes()
        LoadNecklineComboBoxes()
        LoadDartComboBoxes()
        LoadLowerComboBoxes()
        LoadCrotchComboBoxes()
        LoadStretchComboBoxes()
        LoadShapeSettings()
    End Sub

    Friend Sub LoadShirtComboBoxes()
        LoadSeamsCombo()
        LoadUpperComboBoxes()
        LoadShoulderComboBoxes()
        LoadNecklineComboBoxes()
        LoadDartComboBoxes()
        LoadYokeComboBoxes()
        LoadSleeveComboBoxes()
        LoadCollarComboBoxes()
        LoadPocketComboBoxes()
        LoadHemlineComboBoxes()
        LoadDetailsComboBoxes()
        LoadStretchComboBoxes()
        LoadShapeSettings()
    End Sub

    ''' <summary>
    ''' Jackets have the shirt's parts.
    ''' </summary>
    Friend Sub LoadJacketComboBoxes()
        LoadShirtComboBoxes()
    End Sub

    ''' <summary>
    ''' A jumpsuit has the shirt's upper parts and the pants' lower parts.
    ''' </summary>
    Friend Sub LoadJumpsuitComboBoxes()
        LoadShirtComboBoxes()
        LoadLowerComboBoxes()
        LoadCrotchComboBoxes()
    End Sub

    Friend Sub LoadPantsComboBoxes()
        LoadSeamsCombo()
        LoadLowerComboBoxes()
        LoadCrotchComboBoxes()
        LoadDartComboBoxes()
        LoadYokeComboBoxes()
        LoadPocketComboBoxes()
        LoadHemlineComboBoxes()
        LoadDetailsComboBoxes()
        LoadStretchComboBoxes()
        LoadShapeSettings()
    End Sub

    ''' <summary>
    ''' After drafting from the designer: the garment screen's lists and eases are filled from the
    ''' settings the designer left.
    ''' </summary>
    Friend Sub LoadSloperControls()
        LoadSloperComboBoxes()
        LoadEaseComboBoxes()
    End Sub

    Friend Sub LoadShirtControls()
        LoadShirtComboBoxes()
        LoadEaseComboBoxes()
    End Sub

    Friend Sub LoadJacketControls()
        LoadJacketComboBoxes()
        LoadEaseComboBoxes()
    End Sub

    Friend Sub LoadJumpsuitControls()
        LoadJumpsuitComboBoxes()
        LoadEaseComboBoxes()
    End Sub

    Friend Sub LoadPantControls()
        LoadPantsComboBoxes()
        LoadEaseComboBoxes()
    End Sub

    Friend Sub LoadAccessoriesControls()
        LoadAccessoriesComboBoxes()
    End Sub

    ''' <summary>
    ''' The tips of the garment screens' toolbar buttons: a title and a line of help (shown as the
    ''' plain hint when the super tips are off).
    ''' </summary>
    Friend Sub SetToolTips()
        Dim tips As New List(Of Tuple(Of DevExpress.XtraBars.BarItem, String, String)) From {
            Tuple.Create(CType(tbHome, DevExpress.XtraBars.BarItem), "Home", "Return to the home screen."),
            Tuple.Create(CType(tbCharts, DevExpress.XtraBars.BarItem), "Measurements", "Open the measurement charts."),
            Tuple.Create(CType(tbDefaults, DevExpress.XtraBars.BarItem), "Defaults", "Change the fit and design defaults."),
            Tuple.Create(CType(tbSave, DevExpress.XtraBars.BarItem), "Save", "Save the style and its patterns."),
            Tuple.Create(CType(tbPrint, DevExpress.XtraBars.BarItem), "Print", "Print the patterns of this style."),
            Tuple.Create(CType(tbGuideSheet, DevExpress.XtraBars.BarItem), "Guide Sheet", "Show the sewing guide sheet of this style."),
            Tuple.Create(CType(tbSloper, DevExpress.XtraBars.BarItem), "Overlay", "Show or hide the fitting pattern overlay."),
            Tuple.Create(CType(tbHelp, DevExpress.XtraBars.BarItem), "Help", "Open the help for this screen."),
            Tuple.Create(CType(tbZoomAll, DevExpress.XtraBars.BarItem), "Zoom All", "Show the whole drawing."),
            Tuple.Create(CType(tbZoomWin, DevExpress.XtraBars.BarItem), "Zoom Window", "Drag a window to zoom in on."),
            Tuple.Create(CType(tbFullScreen, DevExpress.XtraBars.BarItem), "Full Screen", "Show the patterns on the whole screen."),
            Tuple.Create(CType(tbDecimal, DevExpress.XtraBars.BarItem), "Decimal Chart", "Fractions of an inch as decimals."),
            Tuple.Create(CType(tbEase, DevExpress.XtraBars.BarItem), "Ease Chart", "The ease added for each fit.")}

        If gsFormFlag = "frmMeasure" Then Exit Sub ' the chart screen's Save, Print and Help are its own
        For Each t In tips
            If t.Item1 Is Nothing Then Continue For
            If udtGlobal.ShowSuperTips Then
                Dim tip As New DevExpress.Utils.SuperToolTip
                Dim title As New DevExpress.Utils.ToolTipTitleItem
                Dim item As New DevExpress.Utils.ToolTipItem
                title.Text = t.Item2
                item.Text = t.Item3
                tip.Items.Add(title)
                tip.Items.Add(item)
                t.Item1.SuperTip = tip
            Else
                t.Item1.SuperTip = Nothing
                t.Item1.Hint = t.Item2 & ": " & t.Item3
            End If
        Next
    End Sub

    ''' <summary>
    ''' Accessory (Model Maker) styles have only accessory pieces: the summary lists the torso,
    ''' collar, sleeve, pocket, lower and facing pieces that the style's pattern files hold.
    ''' </summary>
    Friend Sub EnableAccessoriesForSummary()
        Dim sPath As String = gsSystemPath & "\Contents\"
        gbTorsoFile = IO.File.Exists(sPath & "Torso.las")
        gbCollarFile = IO.File.Exists(sPath & "Collar.las")
        gbSleeveFile = IO.File.Exists(sPath & "Sleeve.las")
        gbPocketFile = IO.File.Exists(sPath & "Pocket.las")
        gbLowerFile = IO.File.Exists(sPath & "Lower.las")
        gbFacingFile = IO.File.Exists(sPath & "Facing.las")
    End Sub

End Module

''' <summary>
''' Resets form settings after a style change.
''' </summary>
Module modEnableFormSettings

    ''' <summary>
    ''' A new front neckline starts from the neckline's own shape: the neck shaping moves of the
    ''' front and back go back to none, on the settings and on the shaping spinners.
    ''' </summary>
    Friend Sub ResetNeckShape()
        udtSetting.FNeckHeight = 0
        udtSetting.FNeckWidth = 0
        udtSetting.BNeckHeight = 0
        udtSetting.BNeckWidth = 0
        If seFNeckUpDown IsNot Nothing Then seFNeckUpDown.Text = "0"
        If seFNeckLeftRight IsNot Nothing Then seFNeckLeftRight.Text = "0"
        If seBNeckUpDown IsNot Nothing Then seBNeckUpDown.Text = "0"
        If seBNeckLeftRight IsNot Nothing Then seBNeckLeftRight.Text = "0"
    End Sub

End Module
