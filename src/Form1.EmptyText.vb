Option Strict On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Never set, so it reads as Nothing: the log line's temperature strings start from it.
    ''' </summary>
    Private Property EmptyText As String
        Get
            Return _EmptyText
        End Get
        Set(value As String)
            _EmptyText = value
        End Set
    End Property
End Class
