Option Strict On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inside Form1 this member hides the Visual Basic IsNothing function, so an unqualified
    ''' IsNothing(...) in this class resolves to this String property rather than the null test.
    ''' </summary>
    Private Property IsNothing As String
        Get
            Return _IsNothing
        End Get
        Set(value As String)
            _IsNothing = value
        End Set
    End Property
End Class
