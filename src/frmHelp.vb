''' <summary>
''' The help window that every calculator builds with itself. Nothing in the forms shows it now.
''' </summary>
Public Class frmHelp
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        Me.Text = "Help - EngCalc"
    End Sub

End Class
