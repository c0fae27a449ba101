' Declares an empty module, so the file carries only Option Explicit and namespace imports, which
' add no behavior without members.
Option Explicit On

Imports System.Drawing.Printing
Imports System.Security
Imports System.Security.Permissions
Imports CADEngine.NET
Imports DevExpress.XtraEditors
Imports Microsoft.Win32
Imports DevExpress.Charts.Native
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraEditors.Filtering
Imports DevExpress.XtraCharts
Imports System.Exception


Module modGeneral

End Module
