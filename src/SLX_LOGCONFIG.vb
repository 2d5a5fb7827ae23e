''' <summary>
''' A settings form for data logging: it chooses which measurements are logged, sets the log
''' interval and starts or stops logging. Load copies the shared SLX_LOGGING flags into the
''' checkboxes and shows the interval. Start copies the checkboxes back through GetFunctToLog, opens
''' the text log, resets the tick and entry counters and starts Main's log timer. Close stops only
''' TmrLog, and closing the form restarts Main.tmrMain.
''' </summary>
Public Class SLX_LOGCONFIG

	Private Sub SLX_LOGCONFIG_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' This runs on every close of the form, including the one from btnExit.
        Main.tmrMain.Start()

	End Sub

	Private Sub SLX_LOGCONFIG_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

		ckAnalogIn.Checked = SLX_LOGGING.Log_Ain
		ckAnalogOut.Checked = SLX_LOGGING.Log_Aout
		ckDIO.Checked = SLX_LOGGING.Log_DIO
		ckTemp.Checked = SLX_LOGGING.Log_Temp

		ckFrequency0.Checked = SLX_LOGGING.Log_Freq(0)
		ckFrequency1.Checked = SLX_LOGGING.Log_Freq(1)

		ckEventCount0.Checked = SLX_LOGGING.Log_EvntCtr(0)
		ckEventCount1.Checked = SLX_LOGGING.Log_EvntCtr(1)

		ckDutyCycle0.Checked = SLX_LOGGING.Log_DutyCycle(0)
		ckDutyCycle1.Checked = SLX_LOGGING.Log_DutyCycle(1)

		ckTBE0.Checked = SLX_LOGGING.Log_TBE(0)
		ckTBE1.Checked = SLX_LOGGING.Log_TBE(1)

		' An interval below 1 is shown as 1. For example, 0 displays as 1 and 5 stays 5.
		If SLX_LOGGING.LogInterval < 1 Then nudLogInterval.Value = 1 Else nudLogInterval.Value = SLX_LOGGING.LogInterval

		' Only one of the two buttons is enabled, so the buttons match whether a file is open.
		If SLX_LOGGING.LogFileOpen = True Then
            btnStartLog.Enabled = False
		Else
            btnCloseLog.Enabled = False
		End If

        ' Load never sets these three hidden boxes from SLX_LOGGING, so GetFunctToLog writes back
        ' whatever state they have on the form.
        If PublicVers = True Then
            ckAGTemp.Visible = False
            ckAGVDC.Visible = False
            ckCustom.Visible = False
            Me.Height = 259
        End If

	End Sub

	Private Sub btnStartLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartLog.Click


		If SLX_LOGGING.LogFileOpen = True Then

			MsgBox("Logging is currently active. Logging must be stoped before a new file can be started")

		Else

			GetFunctToLog()

			' If the file fails to open, the flag, buttons and timers stay as they were.
			If Not (SLX_LOGGING.StartLogFileTxt) Then Exit Sub

		End If

		SLX_LOGGING.LogFileOpen = True
		btnStartLog.Enabled = False
		btnCloseLog.Enabled = True

		SLX_LOGGING.LogTick = 1

		' The interval is read only here, so later spinner changes apply at the next start.
		SLX_LOGGING.LogInterval = nudLogInterval.Value
		SLX_LOGGING.LogEntryCount = 0

		Main.TmrLog.Enabled = True
		Main.TmrLog.Start()
        Main.tmrMain.Start()

	End Sub

	Private Sub btnCloseLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseLog.Click

		' Only TmrLog stops. tmrMain keeps running.
		Main.TmrLog.Stop()
		SLX_LOGGING.LogFileOpen = False

		btnStartLog.Enabled = True
		btnCloseLog.Enabled = False

	End Sub

	''' <summary>
	''' The start handler calls this before StartLogFileTxt, so the flags are set when the file
	''' opens.
	''' </summary>
	Private Sub GetFunctToLog()

		SLX_LOGGING.Log_Ain = ckAnalogIn.Checked
		SLX_LOGGING.Log_Aout = ckAnalogOut.Checked
		SLX_LOGGING.Log_DIO = ckDIO.Checked
        SLX_LOGGING.Log_Temp = ckTemp.Checked

		SLX_LOGGING.Log_Freq(0) = ckFrequency0.Checked
		SLX_LOGGING.Log_Freq(1) = ckFrequency1.Checked

		SLX_LOGGING.Log_EvntCtr(0) = ckEventCount0.Checked
		SLX_LOGGING.Log_EvntCtr(1) = ckEventCount1.Checked

		SLX_LOGGING.Log_DutyCycle(0) = ckDutyCycle0.Checked
		SLX_LOGGING.Log_DutyCycle(1) = ckDutyCycle1.Checked

		SLX_LOGGING.Log_TBE(0) = ckTBE0.Checked
		SLX_LOGGING.Log_TBE(1) = ckTBE1.Checked

		SLX_LOGGING.Log_AGTemp = ckAGTemp.Checked
		SLX_LOGGING.Log_AGVDC = ckAGVDC.Checked
		SLX_LOGGING.Log_CustomBd = ckCustom.Checked

	End Sub

	Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

		Me.Close()

	End Sub

End Class
