Partial Class frmPatterns
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents btnErase As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTools As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnCopy As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCopyRadial As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnFlipH As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnFlipV As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnLocateMid As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnLocatePt As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnMirror As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnMovePoint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRotate As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRotateAngle As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRotateUnits As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnScale As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnScissors As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSegment As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSquareLine As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuDesign As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnDartTransfer As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSlashSpread As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSlashPivot As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTrueDart As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTruePleat As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnMoveDart As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuMeasure As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnAlign As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnMeasure As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnMeasureAngle As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTapeMeasure As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnIntersect As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnOffset As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPlaceSymbol As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuZooms As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnZoomAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnZoomWindow As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnZoomIn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnZoomOut As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnZoomPrevious As DevExpress.XtraBars.BarButtonItem
End Class
