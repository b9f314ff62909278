Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>
    ''' The images of My.Resources that are not in the checkout: blank placeholders.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        ''' <summary>
        ''' Each call creates a new 16 by 16 bitmap, so every property read below returns its own
        ''' object for the caller to dispose.
        ''' </summary>
        Private Function Blank() As Global.System.Drawing.Bitmap
            Return New Global.System.Drawing.Bitmap(16, 16)
        End Function

        ''' <summary>
        ''' Nothing is cached, so two reads of this property, or of please_wait and wait, give
        ''' distinct bitmaps with the same blank content.
        ''' </summary>
        Friend ReadOnly Property Timetable1() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property

        Friend ReadOnly Property please_wait() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property

        Friend ReadOnly Property wait() As Global.System.Drawing.Bitmap
            Get
                Return Blank()
            End Get
        End Property
    End Module
End Namespace
