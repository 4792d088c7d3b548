''' <summary>
''' Checks the title and label text of the three dialogs. Each test arms ClickOKWhenShown before the
''' call that opens a dialog modally, because that call blocks until the dialog closes. The helper's
''' timer stores the text in seen and then clicks OK.
''' </summary>
Public Class DialogTests
    Private seen As String

    <Fact>
    Public Sub SchematicShowsTheWiring()
        Using frm As New Form1
            frm.Show()
            ClickOKWhenShown(GetType(Connections), Sub(text) seen = text)
            frm.mnuConnections.PerformClick()
        End Using
        Assert.StartsWith("Schematic", seen)
        Assert.Contains("PIN 2 = D0 (value 1)", seen)
        Assert.Contains("PIN 18 to PIN 25 go to ground", seen)
    End Sub

    <Fact>
    Public Sub AboutShowsNameVersionAndSite()
        Using frm As New Form1
            frm.Show()
            ClickOKWhenShown(GetType(About), Sub(text) seen = text)
            frm.mnuAbout.PerformClick()
        End Using
        Assert.StartsWith("About Stepper Motor Controller", seen)
        Assert.Contains("Version 1.0.0", seen)
        Assert.Contains("www.motorsteps.example", seen)
    End Sub

    <Fact>
    Public Sub PurchaseSaysTheEvaluationIsOverAndClosesWithOK()
        ClickOKWhenShown(GetType(PurchaseForm), Sub(text) seen = text)
        ' ShowDialog returns only after the helper clicks the accept button, which is expected to
        ' report OK.
        Assert.Equal(DialogResult.OK, New PurchaseForm().ShowDialog())
        Assert.Contains("evaluation time of Stepper Motor Controller is over", seen)
        Assert.Contains("www.motorsteps.example", seen)
    End Sub
End Class
