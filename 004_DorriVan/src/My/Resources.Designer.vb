Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>
    ''' The program's own images (My\Resources.resx): the settings screen's Update and Add button
    ''' glyphs and the overlay button's Show/Hide glyphs.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("DorriVan.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Update() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Update"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Add() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Add"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ShowSloper() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ShowSloper"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HideSloper() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HideSloper"), System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
