' Holds the form's loading, response, distance and command-line flags, builds its controls in the
' constructor, and frees designer-created components on disposal.
Imports ZendaTia.PatternsMethods
Imports ZendaTia.GlobalModule

Imports System.ComponentModel

Imports CADEngineCameo.CADEngineCameoNET.Methods
Imports CADEngineCameo.CADEngineCameoNET.ItemsCollection

Partial Class frmPatterns
    Inherits DevExpress.XtraEditors.XtraForm

    Private bIsLoading As Boolean = True
    Private iResponse As Integer = 0
    Private TotalDist As Double = 0.0

    Private bCmdLineCleared As Boolean = True

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit dispose, never during finalization, and
        ' before the base form cleans up.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
