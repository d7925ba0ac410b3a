''' <summary>
''' Counts down a delay given in seconds: each DisplayTimer tick advances ProgressBar1 by 100, shows
''' the remaining time, and closes the form with OK once DelayVal is reached.
''' </summary>
Public Class Delay_Dialog
    Dim DelayVal As Integer

    Private Sub Delay_Dialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub DisplayTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisplayTimer.Tick

        ProgressBar1.Value += 100
        Timelabel.Text = FormatNumber(((DelayVal - ProgressBar1.Value) / 1000), 1) & " seconds"

        ' With Delay 3, DelayVal is 3000, so the thirtieth tick ends the dialog.
        If ProgressBar1.Value >= DelayVal Then
            DisplayTimer.Enabled = False
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If

    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal Delay As Integer)
        InitializeComponent()

        DelayVal = Delay * 1000

        ProgressBar1.Value = 0
        ProgressBar1.Maximum = DelayVal

        DisplayTimer.Enabled = True
    End Sub

End Class
