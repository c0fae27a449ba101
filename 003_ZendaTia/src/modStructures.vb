' Declares the settings structures and enums that describe how drawn objects, text, dimensions,
' curves and cross-sections look, together with module-level instances and a grid color shared
' across modules. Drawing code reads these values when it styles new entities; for example,
' GridEvent draws its grid lines in GridColor.
Option Explicit On

Imports DevExpress.XtraCharts
Imports System
Imports DevExpress.Utils
Imports DevExpress.XtraRichEdit
Imports DevExpress.Utils.Internal
Imports DevExpress.XtraEditors
Imports System.Drawing.Drawing2D

Partial Module modStructures

    ''' <summary>
    ''' udtC and udtCurve are separate CurveSettings values, so changing one leaves the other as it
    ''' was, because structures are copied by value.
    ''' </summary>
    Friend udtC As CurveSettings
    Friend udtT As TextSettings
    Friend udtDim As DimensionSettings
    Friend udtXsection As XSectionSettings
    Friend udtCurve As CurveSettings

    Friend Structure ObjSettings
        Dim ObjColor As Color           'Defines the Default line color
        Dim ObjWidth As Double          'Defines the line width
        Dim Layer As Integer            'Defines the layer to draw obejct on
        Dim Locked As Integer           'Defines if layer is locked, unlocked or translucent
        Dim LineStyle As LineStyles          'Defines the complex Line style
    End Structure

    Friend Structure XSectionSettings
        Dim udtXSectionColor As Color
        Dim udtXSectionWidth As Double
        Dim udtXSectionLineStyle As LineStyles
        Dim udtXTickColor As Color
        Dim udtXTickWidth As Double
        Dim udtXTickLineStyle As LineStyles
    End Structure

    Friend Structure CADMatrix
        Dim A As Double
        Dim B As Double
        Dim C As Double
    End Structure

    Friend Structure LaziLine
        Dim X As Double
        Dim y As Double
        Dim Length As Double
        Dim Angle As Double
    End Structure

    Friend Structure Rect2d
        Dim MinPoint As Point2d
        Dim MaxPoint As Point2d
    End Structure

    Friend Structure CurveSettings
        Dim CtrlPtColor As Color
        Dim CtrlPtWidth As Double
        Dim CtrlPtLineStyle As LineStyles
        Dim ExPtColor As Color
        Dim ExPtWidth As Double
        Dim ExPtLineStyle As LineStyles
        Dim SplineResolution As Integer
    End Structure

    ''' <summary>
    ''' DimTextFont holds a Font reference, so copying a DimensionSettings value shares one Font
    ''' object between both copies. TextSettings.TextFont behaves the same way.
    ''' </summary>
    Friend Structure DimensionSettings
        Dim DimColor As Color
        Dim DimLineWidth As Double
        Dim DimTickWidth As Double
        Dim DimTextHeight As Double
        Dim DimTextColor As Color
        Dim DimTextFont As Font
        Dim DimTextRotation As Double
        Dim DimSuffix As String
    End Structure

    Friend Structure TextSettings
        Dim TextColor As Color
        Dim TextBoldColor As Color
        Dim TextHeight As Double
        Dim TextFont As Font
        Dim TextRotation As Double
        Dim TextPrefix As String
    End Structure

    Friend GridColor As Color = Color.LightGray

    ''' <summary>
    ''' The members take the default values 0 through 5, with None as 0, so a field of this type
    ''' that was never set reads as None.
    ''' </summary>
    Friend Enum XSectionParts
        None
        Turnback
        Seamline
        SeamAndNotch
        spHem
        spFold
    End Enum

    Friend Enum elLineStyle
        Solid
        Specified
    End Enum

End Module
