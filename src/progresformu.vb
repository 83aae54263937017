''' <summary>
''' Reports to its owner through progresgeridonus: once after loading it passes yer, and it passes
''' "iptal" when SimpleButton1 is pressed or the form closes, including a close through kapat. The
''' value in yer must be set before the first tick.
''' </summary>
Public Class progresformu
    Public Delegate Sub ProgressBarHandler(ByVal value As String)
    Public Event progresgeridonus As ProgressBarHandler
    Public yer As String = ""
    Private Sub progresformu_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        RaiseEvent progresgeridonus("iptal")
    End Sub
    Private Sub progresform_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Timer1.Enabled = True
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Disabling first makes the tick fire once, after Load has finished.
        Timer1.Enabled = False
        RaiseEvent progresgeridonus(yer)
    End Sub
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        RaiseEvent progresgeridonus("iptal")
    End Sub
    Public Sub kapat()
        Me.Close()
    End Sub
End Class
