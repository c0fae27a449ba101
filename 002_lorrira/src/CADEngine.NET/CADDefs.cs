using System;

namespace CADEngine.NET
{
    /// <summary>
    /// Names for the entity kinds that GetKind returns. The numbers are the kernel's kind codes,
    /// the same ones the hosts compare against (1 line, 2 point, 3 circle, 7 text, 8 arc,
    /// 14 symbol, 125 raster image).
    /// </summary>
    public class CADDefs
    {
        public enum Kind
        {
            kLine = 1,
            kPoint = 2,
            kCircle = 3,
            kText = 7,
            kArc = 8,
            kSymbol = 14,
            kRasterImage = 125
        }
    }

    // Event signatures as the hosts' handlers take them (Handles CAD1.X).
    public delegate void DeSelectAllEventHandler();
    public delegate void SelectObjectEventHandler();
    public delegate void DeleteKeyEventHandler();
    public delegate void EscapeKeyEventHandler();
    public delegate void EnterKeyEventHandler();
    public delegate void SpaceBarEventHandler();
    public delegate void DrawingModifiedEventHandler();
    public delegate void NewCommandLineEventHandler();
    public delegate void NewMessageEventHandler();
    public delegate void ToolCompleteEventHandler(int id);
    public delegate void NewCommandEventHandler(int id);
    public delegate void DimDistInputEventHandler(double d);
    public delegate void DirectDistanceEventHandler(double d);
    public delegate void MeasureDistanceSegmentLengthEventHandler(double dist);
    public delegate void MeasureAngleToolCompleteEventHandler(double dAngle);
    public delegate void ToolMeasureXYCompleteEventHandler(double x, double y);
    public delegate void XYEventHandler(double x, double y);
    public delegate void UserToolLButtonDownEventHandler(double x, double y);
}
