Option Explicit On

Imports CADEngine.NET
Imports DevExpress.XtraRichEdit.Commands

Module modGridTools

    ''' <summary>
    ''' Deletes any existing grid, then draws iNumRows by iNumCols cells of dWidth by dHeight from
    ''' the origin on layer 18, with a white point at each cell centre. Zero or negative counts draw
    ''' nothing, but the old grid is still deleted and the view still zooms.
    ''' </summary>
    Friend Sub GridEvent(ByVal dHeight As Double, ByVal dWidth As Double, ByVal iNumRows As Integer, ByVal iNumCols As Integer)

        Dim lCurrRow As Integer, lCurrCol As Integer
        Dim dpP0 As Point2d, dpP1 As Point2d
        Dim dYVal As Double
        Dim dXVal As Double
        Dim lEntity As Long


        'delete any existing grids on the current layout
        Call DeleteGrid()
        'assign new properties to the grid layer (18)
        gActiveCAD.SetColor(-1, GridColor)
        gActiveCAD.SetLayer(-1, 18)
        gActiveCAD.SetLayerLock(18, True)

        'loop the number of rows
        dYVal = 0                           'assign dYVal to 0
        For lCurrRow = 0 To iNumRows - 1
            'loop the number of columns
            dXVal = 0                       'assign dXVal to 0
            For lCurrCol = 0 To iNumCols - 1
                'create a little square on the current layout
                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = 0
                dpP1.Y = dHeight + dYVal
                Call AddLineBP(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = dHeight + dYVal
                dpP1.X = dWidth + dXVal
                dpP1.Y = dHeight + dYVal
                Call AddLineBP(dpP0, dpP1)
                dpP0.X = dWidth + dXVal
                dpP0.Y = dHeight + dYVal
                dpP1.X = dWidth + dXVal
                dpP1.Y = 0
                Call AddLineBP(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = dWidth + dXVal
                dpP1.Y = 0
                Call AddLineBP(dpP0, dpP1)
                ' Centre example: row 1, column 0 of 1 by 1 cells gives (0.5, 1.5).
                dpP1.X = (dWidth / 2) + dXVal
                dpP1.Y = (dHeight / 2) + dYVal
                Call AddPointBP(dpP1)
                ' Last returns the point just added, so this must follow AddPointBP with nothing
                ' added in between.
                gActiveCAD.Last(lEntity)
                gActiveCAD.SetColor(lEntity, Color.White)
                dXVal = dXVal + dWidth
            Next lCurrCol
            dXVal = 0
            dYVal = dYVal + dHeight
        Next lCurrRow

        gActiveCAD.SetColor(-1, GridColor)
        gActiveCAD.SetLayer(-1, udtObj.Layer)
        gActiveCAD.SetConstructionPoint(False)
        gActiveCAD.ZoomAllTool()
        CADMouseEvents.CloseDocker()
    End Sub

    ''' <summary>
    ''' If layer 18 holds entities, toggles the grid, keeping it locked while shown and unlocked
    ''' while hidden. Otherwise sets tool 1063 and opens the docker.
    ''' </summary>
    Friend Sub DrawGrid()
        If gActiveCAD.GetLayerHasData(18) = True Then
            If gActiveCAD.GetLayerDisplay(18) = True Then
                gActiveCAD.SetLayerLock(18, False)
                gActiveCAD.SetLayerDisplay(18, False)
            Else
                gActiveCAD.SetLayerLock(18, True)
                gActiveCAD.SetLayerDisplay(18, True)
            End If
            gActiveCAD.RedrawTool()
        Else
            glCurrUserTool = 1063
            Call CADMouseEvents.ShowDocker()
        End If
    End Sub

    ''' <summary>
    ''' The filter limits SelectAll to layer 18 so other entities survive. Afterwards it is cleared
    ''' and everything deselected so later selections are unfiltered. glCurrUserTool resets to 0
    ''' even when no grid exists.
    ''' </summary>
    Friend Sub DeleteGrid()
        Dim bReturn As Boolean

        'does current layout have a grid?
        If gActiveCAD.GetLayerHasData(18) = True Then
            'unlock the grid layer (18)
            gActiveCAD.SetLayerLock(18, False)
            'set the filter to the current layer
            bReturn = gActiveCAD.SetSelectionFilter(-1, 18, -1, -1, -1)
            'turn the selection filter to true
            gActiveCAD.SetSelectionFilterActive(True)
            'select everything on the current layout
            bReturn = gActiveCAD.SelectAll
            'delete all selected entites
            gActiveCAD.EraseSelected()
            'purge all erased entites
            gActiveCAD.PurgeErased()
            'clear the selection filter
            gActiveCAD.ClearSelectionFilter()
            'turn filtering off
            gActiveCAD.SetSelectionFilterActive(False)
            'deselect all entities
            gActiveCAD.DeSelectAll()
            'redraw the screen to reflect changes
            gActiveCAD.RedrawTool()
        End If
        glCurrUserTool = 0
    End Sub

End Module
