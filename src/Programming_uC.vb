''' <summary>
''' Flashes firmware onto the connected processor by running a batch file chosen by processor type,
''' and shows a picture of that board. The caller sets Processor before the form loads: Load picks
''' the image from it, and the Program button passes it to Program_uC. Program_uC runs the batch
''' file through a Windows Script Host shell, asks the user to retry after a failure, and closes the
''' form after each attempt, leaving the outcome in Program_Success.
''' </summary>
Public Class Programming_Uc

    Public Processor As Short = 0      'This is set to the value of the type of Processor that is connected with 0 = No Processor
    ''' <summary>
    ''' Stays False until the Program button has been clicked and the batch file exits with code 0.
    ''' </summary>
    Public Program_Success As Boolean = False

    Private Sub Programming_Uc_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub Programming_Uc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any other value, including 0, keeps whatever image the designer set.
        If Processor = 1 Then
            Me.picProcessor.BackgroundImage = My.Resources.LPC_2103
        ElseIf Processor = 2 Then
            Me.picProcessor.BackgroundImage = My.Resources.LPC_2368
        ElseIf Processor = 3 Then
            Me.picProcessor.BackgroundImage = My.Resources.ADI_uC
        End If

    End Sub

    Private Sub btnProgram_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProgram.Click
        Program_Success = Program_uC(Processor)
    End Sub

    Private Function Program_uC(ByVal Processor As Short) As Boolean
        'Runs the programming batch file for the connected processor.
        'If the batch file is missing, the user is told which file to check.

        Dim File As String = Application.StartupPath + "\Firmware\"
        Dim FileExists As Boolean
        Dim Program_Status As Integer
        Dim BatchFile As Object = CreateObject("wscript.shell")
        Program_uC = False
        ' Runs one pass unless the user chooses Retry, which starts the batch file again through
        ' Continue Do.
        Do
            If Processor = 1 Then
                File = "C:\ARM7_Firmware\LPC2103.bat"
            ElseIf Processor = 2 Then
                File = "C:\ARM7_Firmware\LPC2368.bat"
            ElseIf Processor = 3 Then
                File = "C:\ARM7_Firmware\ADuC7026.bat"
            End If

            ' For a processor value outside 1 to 3, File is still the Firmware folder path, which
            ' File.Exists reports as missing.
            FileExists = System.IO.File.Exists(File)
            If FileExists = True Then
                ' Window style 1 and wait True block here until the batch file ends, then return
                ' its exit code. Code 1 counts as failure, 0 as success, and any other code leaves
                ' the result False with no message.
                Program_Status = BatchFile.run(File, 1, True)
                If Program_Status = 1 Then
                    Program_Status = MsgBox("Firmware programming failed. Would you like to Retry?", MsgBoxStyle.RetryCancel, "uC Re-Programming")
                    If Program_Status = MsgBoxResult.Retry Then
                        Continue Do
                    Else
                        If Program_Status = MsgBoxResult.Cancel Then
                            Processor = 0
                        End If
                    End If
                ElseIf Program_Status = 0 Then
                    Program_uC = True
                    MsgBox("Firmware programming succeeded. Please cycle power to the board and the click OK to continue")
                End If
                BatchFile = Nothing
            Else            'the file doesn't exist
                MsgBox("The file doesn't exist please check for file =" & File & " Then try again.")
                Exit Do
            End If
            Exit Do

        Loop
        ' Closes the form whatever the outcome, so the caller reads Program_Success afterwards.
        Close()
    End Function

End Class
