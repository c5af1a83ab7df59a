' Runs a diagnostic from the Start button that checks whether test files can be written under the
' user's Documents and AppData folders and whether two addresses read from the app settings can be
' reached. Each result is shown as text and as a tick or cross icon, and an overall PASS or FAIL
' is given. The docsfolder and appDataPath fields are shared between the checks and the closing
' handler, which deletes the test files the checks leave behind.
Imports System.IO
Imports System.Net
Imports System.Runtime.InteropServices
Imports System.Text

Public Class Form1
    ''' <summary>
    ''' Ends with a backslash, so plain concatenation with "Test.txt" yields a valid file path.
    ''' </summary>
    Public docsfolder As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\ZALMETIX\FEA\"
    ''' <summary>
    ''' Has no trailing backslash, so every use prefixes "\ZALMETIX\GenFEA\".
    ''' </summary>
    Public appDataPath As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
    <DllImport("kernel32.dll", CharSet:=CharSet.Auto)>
    Public Shared Function GetShortPathName(ByVal lpszLongPath As String, ByVal lpszShortPath As StringBuilder, ByVal cchBuffer As Integer) As Integer
    End Function

    ''' <summary>
    ''' The result is only shown to the user; the API's return value is not checked, so this returns
    ''' whatever was written into the 260-character buffer.
    ''' </summary>
    Public Function GetShortPath(ByVal longPath As String) As String
        Dim shortPath As New StringBuilder(260)
        GetShortPathName(longPath, shortPath, shortPath.Capacity)
        Return shortPath.ToString()
    End Function

    ''' <summary>
    ''' Success only means a response stream could be opened; nothing is read from it, and any
    ''' exception, including one from a missing GatewayUrl setting, gives False.
    ''' </summary>
    Public Function CheckForInternetConnection() As Boolean
        Try
            Using client As New WebClient()
                Using stream = client.OpenRead(ConfigurationManager.AppSettings("GatewayUrl"))
                    Return True
                End Using
            End Using
        Catch
            Return False
        End Try
    End Function

    Private Async Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Each delete is guarded by an existence check, so closing before any run, or after a run
    ''' whose writes failed, does nothing; these paths must match the ones written in
    ''' btnStart_Click.
    ''' </summary>
    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If My.Computer.FileSystem.FileExists(docsfolder + "Test.txt") Then
            My.Computer.FileSystem.DeleteFile(docsfolder + "Test.txt")
        End If

        If My.Computer.FileSystem.FileExists(appDataPath + "\ZALMETIX\GenFEA\Test.txt") Then
            My.Computer.FileSystem.DeleteFile(appDataPath + "\ZALMETIX\GenFEA\Test.txt")
        End If

        Dim downloadedFilePath As String = Path.Combine(docsfolder, "test2.txt")

        If My.Computer.FileSystem.FileExists(downloadedFilePath) Then
            My.Computer.FileSystem.DeleteFile(downloadedFilePath)
        End If
    End Sub
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Async Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        ' passedChecks counts passes out of four (docs write, AppData write, gateway, updates);
        ' passedWebChecks counts only the two web checks.
        Dim passedChecks As Integer = 0 'We need to have double PASS checks to declare global PASS
        Dim passedWebChecks As Integer = 0

        ' One run at a time: a second click during the download would write the same files.
        btnStart.Enabled = False
        ' The icons are shown before the checks so that each result fills its slot as the run goes
        ' on.
        PictureBox1.Visible = True
        PictureBox2.Visible = True
        PictureBox3.Visible = True
        PictureBox4.Visible = True

        'Check documents folder for write permissions
        TextBox1.Text = "Normal Path: " + docsfolder
        TextBox2.Text = "Path: " & appDataPath + "\ZALMETIX\GenFEA\"

        Dim shortPath As String = GetShortPath(docsfolder)

        TextBox1.Text &= vbCrLf & "Short Path: " & shortPath

        ' Neither folder is created here, so a missing ZALMETIX folder makes the write throw and
        ' the check fail.
        Try
            File.WriteAllText(docsfolder + "Test.txt", "Test 123")
        Catch ex As Exception
            MessageBox.Show("Error writing to docs folder: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' The result depends on the file existing after the attempt rather than on the Try block,
        ' so a failed write both shows the error box and takes the Error branch.
        If File.Exists(docsfolder + "Test.txt") Then
            TextBox1.Text &= vbCrLf & "Docs path = OK"
            PictureBox1.Image = My.Resources.icons8_checkmark_32
            passedChecks += 1
        Else
            TextBox1.Text &= vbCrLf & "Docs path = Error"
            PictureBox1.Image = My.Resources.icons8_cancel_32
        End If


        'Check AppData folder for write permissions

        Try
            File.WriteAllText(appDataPath + "\ZALMETIX\GenFEA\Test.txt", "Test 123")
        Catch ex As Exception
            MessageBox.Show("Error writing to app data folder: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


        If File.Exists(appDataPath + "\ZALMETIX\GenFEA\Test.txt") Then
            TextBox2.Text &= vbCrLf & "App path = OK"
            PictureBox2.Image = My.Resources.icons8_checkmark_32
            passedChecks += 1
        Else
            TextBox2.Text &= vbCrLf & "App path = Error"
            PictureBox2.Image = My.Resources.icons8_cancel_32
        End If

        ' The gateway check adds to both counters, so it counts toward both the connectivity icon
        ' and the overall result.
        If CheckForInternetConnection() = True Then
            TextBox3.Text = "Connection to gateway.example is OK"
            passedWebChecks += 1
            passedChecks += 1
        Else
            TextBox3.Text = "Cannot reach gateway.example"
        End If

        'Check update website

        Dim downloadedFilePath As String = Path.Combine(docsfolder, "test2.txt")
        Dim downloadSuccessful As Boolean = False

        Try
            ' If UpdateUrl is missing, New Uri throws inside the Try, so the failure is reported
            ' as an unreachable update site.
            Dim zalmetixfea As String = ConfigurationManager.AppSettings("UpdateUrl")
            Using client As New WebClient()
                ' The await lets the form stay responsive during the download, and execution
                ' resumes on the UI thread so the text boxes can still be updated afterwards.
                Await client.DownloadFileTaskAsync(New Uri(zalmetixfea), downloadedFilePath)
            End Using
            downloadSuccessful = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            TextBox3.Text &= vbCrLf & "Cannot reach updates.example"
        Finally
            ' Open the downloaded file if the download was successful
            If downloadSuccessful Then
                If File.Exists(downloadedFilePath) Then
                    Try
                        ' The update check passes only if the downloaded file can be opened for
                        ' reading; its content is never inspected.
                        Using reader As New StreamReader(downloadedFilePath)
                            TextBox3.Text &= vbCrLf & "Connection to updates.example is OK"
                            passedWebChecks += 1
                            passedChecks += 1
                        End Using
                    Catch ex As Exception
                        TextBox3.Text &= vbCrLf & "Error reading downloaded file: " & ex.Message
                    End Try
                End If
            End If
        End Try


        'Check internet connectivity
        If passedWebChecks = 2 Then
            PictureBox3.Image = My.Resources.icons8_checkmark_32
        Else
            PictureBox3.Image = My.Resources.icons8_cancel_32
        End If

        ' PASS needs all four checks; one failure leaves passedChecks at 3 or less.
        If passedChecks = 4 Then
            lblResult.Text = "Overall Diagnostic Result: PASS"
            PictureBox4.Image = My.Resources.icons8_checkmark_32
        Else
            lblResult.Text = "Overall Diagnostic Result: FAIL"
            PictureBox4.Image = My.Resources.icons8_cancel_32
        End If
        ' Every check above handles its own failure, so the run reaches this line and the button
        ' becomes usable again.
        btnStart.Enabled = True
    End Sub

End Class
