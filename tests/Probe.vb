Public Class Probe
    <Fact>
    Public Sub Show()
        Console.WriteLine("PROBE " & Application.ExecutablePath)
        Dim form = OpenMain()
        Dim mp = ARMA2_Launcher.My.MyProject.Forms.Multiplayer_Form
        form.ServerBrowserButton.PerformClick()
        For i = 1 To 30 : Application.DoEvents() : Threading.Thread.Sleep(100) : Next
        Console.WriteLine("PROBE rows " & mp.ServerDataView.Rows.Count & " " & mp.StatusLabel1.Text)
    End Sub
End Class
