Public Class About
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        lblText.Text = "Stepper Motor Controller" & vbCrLf & "Version " & Application.ProductVersion & vbCrLf & "www.motorsteps.example"
    End Sub
End Class
