' Watches an ASCOM safety monitor and shows whether it reports safe. The user picks a driver with
' the ASCOM Chooser, whose ID is kept in My.Settings.bwf. Connect runs Begin, which creates and
' connects the driver, checks once, and starts a one-second timer. Ticks count up to the period
' set on Form2, then CheckSafe reads IsSafe into isSafe and colours lblSafe. WriteDataFile may
' then append that value to a log file, so it must run after CheckSafe.
Imports ASCOM.DriverAccess
Imports System



Imports System.IO
Imports System.Windows.Forms
Imports System.Threading.Thread
Public Class Form1

    ''' <summary>
    ''' Created in Begin and released on Disconnect. Begin enables the timer only after this driver
    ''' is connected.
    ''' </summary>
    Public obs As ASCOM.DriverAccess.SafetyMonitor

    Public tCounter As Integer
    ''' <summary>
    ''' Connection state: 0 means disconnected. A click from 0 makes it 1 and connects; a click from
    ''' 1 makes it 2, which wraps to 0 and disconnects.
    ''' </summary>
    Public btnToggle As Integer
    Public pathName As String
    Public dataFile As String
    Public vers As String
    Public fileSaveDest As String
    ''' <summary>
    ''' Last IsSafe reading, logged by WriteDataFile. If a read fails, it keeps the previous value.
    ''' </summary>
    Public isSafe As Boolean

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        vers = "1.2"

        ' Creates the folder under My Documents so that the default log path and the save dialog's
        ' starting folder exist.
        If My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Gallavex\SkyAlertSafetyMonitor") = False Then
            My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Gallavex\SkyAlertSafetyMonitor")
        End If


    
        pathName = My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Gallavex\SkyAlertSafetyMonitor\"

        ' dFile is the persisted log destination. It stays empty until a file is accepted in sfd1.
        If My.Settings.dFile = "" Then
            ckbxLog.Enabled = False  ' Don't allow setting file-write until the destination has been chosen.
        End If


    End Sub
    Private Sub btnChoose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChoose.Click
        Try
            Dim ch As New ASCOM.Utilities.Chooser

            ch.DeviceType = "SafetyMonitor"
            ' Passing the stored ID preselects it in the Chooser. The returned ID is what Begin
            ' uses to create the driver.
            My.Settings.bwf = ch.Choose(My.Settings.bwf)

            ' Connect becomes usable only after a choice. If Choose throws, the empty catch leaves
            ' both buttons unchanged.
            btnConnect.Enabled = True
            btnChoose.Enabled = False

        Catch ex As Exception
            ' No code specified.
        End Try
    End Sub

    Private Sub btnConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnect.Click

        btnToggle += 1

        If btnToggle > 1 Then

            btnToggle = 0

            btnConnect.Text = "Connect"
            TimerPoll.Enabled = False

            btnChoose.Enabled = True

            lblSafe.BackColor = Color.Gainsboro
            lblSafe.Text = "N/A"

            ' Let go of the driver, so that the next Connect makes a new one.
            Try
                obs.Connected = False
                obs.Dispose()
            Catch ex As Exception
                MessageBox.Show(ex.ToString)
            End Try

        Else

            btnConnect.Text = "Disconnect"

            btnChoose.Enabled = False
            pBoxIcon.BackColor = Color.ForestGreen
            
            Begin()
        End If

    End Sub
    Sub Begin()
        Try

            ' An empty or unknown driver ID throws here, and the catch below returns the form to
            ' its disconnected state.
            obs = New ASCOM.DriverAccess.SafetyMonitor(My.Settings.bwf)
            obs.Connected = True
            tboxDriver.Text = obs.Name()

            Form3.lblDriverVers.Text = "Driver vers. " + obs.DriverVersion()

            ' Checks once at once, so the label shows a state without waiting a full poll period.
            CheckSafe()

            TimerPoll.Interval = 1000
            TimerPoll.Enabled = True

        Catch ex As Exception
            ' Tell why, and offer Connect again.
            MessageBox.Show(ex.Message)
            btnToggle = 0
            btnConnect.Text = "Connect"
            btnChoose.Enabled = True
        End Try

    End Sub
    ''' <summary>
    ''' Runs once a second. tCounter counts ticks, so CheckSafe runs every nmUpDnPoll.Value seconds;
    ''' for example, 5 gives a check on every fifth tick. CheckSafe resets the counter, also when
    ''' IsSafe fails, and a count past a period lowered in Tools checks at once.
    ''' </summary>
    Private Sub TimerPoll_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerPoll.Tick

        tCounter = tCounter + 1
        pBoxIcon.BackColor = Color.ForestGreen

        If tCounter >= Form2.nmUpDnPoll.Value Then

            CheckSafe()
            ' Blue marks a tick that polled; the next tick sets green again, so the icon flashes
            ' once per check.
            pBoxIcon.BackColor = Color.LightSkyBlue

            If ckbxLog.Checked = True Then

                WriteDataFile()
            End If

        End If

    End Sub
    Sub CheckSafe()

        Try
            tCounter = 0
            isSafe = obs.IsSafe

            If isSafe = True Then
                lblSafe.BackColor = Color.LimeGreen
                lblSafe.Text = "Safe"
            Else
                lblSafe.BackColor = Color.Red
                lblSafe.Text = "UnSafe"
            End If

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub
    Sub WriteDataFile()

        Dim fileString As String

        Try

            ' Repeats the caller's test, so a direct call still writes nothing while logging is
            ' off.
            If ckbxLog.Checked = False Then
                Return
            End If

            dataFile = "safety.txt"

            ' Concatenating the Boolean gives "True" or "False". Now.ToString uses the current
            ' culture's date format.
            fileString = Now.ToString + "  IsSafe=" & isSafe & vbCrLf

            If pathName <> "" Then
                ' Into the file picked with btnLog, else safety.txt in pathName.
                ' The third argument True appends, so each poll adds one line such as "<date time>
                ' IsSafe=True".
                My.Computer.FileSystem.WriteAllText(If(My.Settings.dFile <> "", My.Settings.dFile, pathName + dataFile), fileString, True)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub
    Private Sub ToolsToolStripMenuItem_Tools_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsToolStripMenuItem_Tools.Click
        Form2.Visible = True
    End Sub
    Private Sub btnLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLog.Click

        ' Logging is switched on before the dialog result is known. If the dialog is cancelled and
        ' dFile is empty, lines go to safety.txt in pathName.
        ckbxLog.Enabled = True
        ckbxLog.Checked = True

        sfd1.InitialDirectory = pathName
        sfd1.Filter = "txt files (*.txt)|*.txt"
        sfd1.FileName = "safety.txt"
        sfd1.ShowDialog()

    End Sub
    ''' <summary>
    ''' Fires only when the user accepts a file name. The choice becomes the log target for
    ''' WriteDataFile.
    ''' </summary>
    Private Sub sfd1_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles sfd1.FileOk
        fileSaveDest = sfd1.FileName
        My.Settings.dFile = fileSaveDest
    End Sub
    Private Sub ckbxLog_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbxLog.CheckedChanged

    End Sub
    Private Sub ContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentsToolStripMenuItem.Click

        Try
            ' Opens the online guide in the default browser.
            System.Diagnostics.Process.Start("http://gallavex.com/SkyAlert_SafetyMonitor_Guide/Introduction.html")

        Catch exw As System.ComponentModel.Win32Exception

            ' A Win32Exception with this code is shown; any other Win32Exception is dropped
            ' without a message.
            If exw.ErrorCode = -2147467259 Then
                MessageBox.Show(exw.Message)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Writes bwf and dFile to the user settings so the next session starts with them.
        My.Settings.Save()
        Application.Exit()

    End Sub
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' Form3 is the form whose label Begin fills with the driver version.
        Form3.Visible = True
    End Sub
End Class
