''' <summary>
''' Shows a small window that runs one named test and holds flags for controlling it. RunTest pauses
''' the main timer and disables Close while Select_Test_File runs, then restores both. The Continue,
''' Abort and single-step controls only set SingleStep, TestContinue and Abort_Test; this class
''' never reads them back.
''' </summary>
Public Class TestForm

    Public TestName As String
    Public SingleStep As Boolean = False
    Public TestContinue As Boolean = False

    Private Sub TestForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim PrimaryScreenWidth As Integer
        Dim PrimaryScreenHeight As Integer

        PrimaryScreenHeight = Screen.PrimaryScreen.WorkingArea.Height
        PrimaryScreenWidth = Screen.PrimaryScreen.WorkingArea.Width

        ' Pins the form to the top-right corner of the working area: a width of 1920 and a form
        ' width of 300 give x = 1620, y = 0.
        Me.Location = New Point(PrimaryScreenWidth - Me.Width, 0)

    End Sub

    Public Sub RunTest(ByVal TestName As String)

        Me.lblTestName.Text = TestName
        Me.btnTestClose.Enabled = False
        Main.tmrMain.Stop()
        Select_Test_File(TestName)
        Main.tmrMain.Start()
        Me.btnTestClose.Enabled = True

    End Sub

    Private Sub btnTestClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestClose.Click
        Me.Close()
    End Sub

    Private Sub btnTestContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestContinue.Click
        ' Both branches set TestContinue to True and nothing here clears it; outside single-step
        ' mode each click also flips the caption between Continue and Stop.
        If SingleStep Then
            TestContinue = True
            Exit Sub
        Else
            TestContinue = True
            If Me.btnTestContinue.Text = "Continue" Then
                Me.btnTestContinue.Text = "Stop"
            Else
                Me.btnTestContinue.Text = "Continue"
            End If
        End If

    End Sub
    Private Sub btnTestAbort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestAbort.Click
        Abort_Test = True

    End Sub

    Private Sub ckSingleStep_CheckedChanged(sender As Object, e As EventArgs) Handles ckSingleStep.CheckedChanged
        SingleStep = ckSingleStep.Checked
        ' Resets the caption so the Continue/Stop toggle starts again from Continue after the mode
        ' changes.
        btnTestContinue.Text = "Continue"
    End Sub
End Class
