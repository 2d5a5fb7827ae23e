''' <summary>
''' Shows a message in a form whose buttons are set by DisplayType: 1 shows OK, 2 shows Yes/No, 3
''' shows Retry/Cancel, and 4 shows Yes/Cancel. Any other value shows no button. Callers set
''' DisplayType, DisplayMessage and MsgError before showing the form. Each button stores a
''' MsgBoxResult in the shared MsgBoxResponse and closes the form, so callers read that variable
''' afterwards.
''' </summary>
Public Class MessageDisplay
    Public DisplayType As Int32
    Public DisplayMessage As String
    Public MsgError As Boolean
    Private Sub MessageDisplay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = DisplayMessage
        ' Reset to 0 on load, so a form closed without a button click leaves 0 rather than a
        ' previous answer.
        MsgBoxResponse = 0
        btnYES.Visible = False
        btnNO.Visible = False
        btnOK.Visible = False
        btnCANCEL.Visible = False
        btnRETRY.Visible = False

        If DisplayType = 1 Then
            btnOK.Visible = True
        ElseIf DisplayType = 2 Then
            btnYES.Visible = True
            btnYES.Location = New Point(131, 148)
            btnNO.Visible = True
            btnNO.Location = New Point(241, 148)
        ElseIf DisplayType = 3 Then
            btnCANCEL.Visible = True
            btnCANCEL.Location = New Point(241, 148)
            btnRETRY.Visible = True
            btnRETRY.Location = New Point(131, 148)
        ElseIf DisplayType = 4 Then  'OK CANCEL
            btnYES.Visible = True
            btnYES.Location = New Point(131, 148)
            btnCANCEL.Visible = True
            btnCANCEL.Location = New Point(241, 148)
        End If

        If MsgError Then
            TextBox1.BackColor = Color.Red
        Else
            TextBox1.BackColor = Color.White
        End If
    End Sub

    Private Sub btnYES_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYES.Click
        MsgBoxResponse = MsgBoxResult.Yes
        Me.Close()
    End Sub

    Private Sub btnNO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNO.Click
        MsgBoxResponse = MsgBoxResult.No
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' OK reports Ignore, not MsgBoxResult.Ok.
        MsgBoxResponse = MsgBoxResult.Ignore
        Me.Close()
    End Sub

    Private Sub btnRETRY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRETRY.Click
        MsgBoxResponse = MsgBoxResult.Retry
        Me.Close()
    End Sub

    Private Sub btnCANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCANCEL.Click
        MsgBoxResponse = MsgBoxResult.Cancel
        Me.Close()
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Swallowing every key press keeps the message text from being edited.
        e.Handled = True

    End Sub
End Class

''' <summary>
''' Names for MessageDisplay.DisplayType, by the answers their callers test.
''' </summary>
Public Enum MessageTypeSelection
    ''' <summary>
    ''' Value 2 shows Yes and No buttons in MessageDisplay_Load.
    ''' </summary>
    YES_NO_RETRY_CANCEL = 2
    ''' <summary>
    ''' Value 4 shows Yes and Cancel buttons in MessageDisplay_Load.
    ''' </summary>
    ENTER_RETRY_CANCEL = 4
End Enum
