Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>
    ''' The images of My.Resources that are not in the checkout: blank placeholders.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Friend ReadOnly Property Exams1() As Global.System.Drawing.Bitmap
            Get
                Return New Global.System.Drawing.Bitmap(16, 16)
            End Get
        End Property
    End Module
End Namespace
