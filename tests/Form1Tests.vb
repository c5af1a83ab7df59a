Imports System.IO
Imports System.Net
Imports System.Threading
Imports DocumentsLocationChecker
Imports Xunit

' Drives the real Form1 on folders of its own, with App.config pointing both sites at the
' HttpListener below; each test says which paths answer.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Each test passes some of these two paths to RunChecks, and only those get a 200 from the
    ''' listener.
    ''' </summary>
    Private Const GatewayPath As String = "/gateway"
    Private Const UpdatePath As String = "/update/gfaupdate.txt"

    ''' <summary>
    ''' This is a random folder under the temp directory, and Dispose deletes the whole tree.
    ''' </summary>
    Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly server As New HttpListener()
    ''' <summary>
    ''' RunChecks fills this list before the click, and the listener thread reads it for every
    ''' request.
    ''' </summary>
    Private ReadOnly answering As New List(Of String)
    ''' <summary>
    ''' Captions of the message boxes the timer closed, in the order they were found.
    ''' </summary>
    Private ReadOnly boxes As New List(Of String)
    Private ReadOnly form As Form1

    ''' <summary>
    ''' The listener starts before the form exists so the form's requests always reach it. The
    ''' Windows Forms synchronization context lets work posted through the context run on this
    ''' thread while RunChecks pumps messages.
    ''' </summary>
    Public Sub New()
        server.Prefixes.Add("http://127.0.0.1:8766/")
        server.Start()
        Dim serving As New Thread(AddressOf Serve) With {.IsBackground = True}
        serving.Start()
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        form = New Form1()
        ' The trailing backslash matters because the tests append file names straight onto
        ' docsfolder. The folder itself is made only by RunChecks, so a test can leave it missing.
        form.docsfolder = root & "\docs\ZALMETIX\FEA\"
        form.appDataPath = root & "\app"
        ' The app-data subfolder is created up front, so only the documents folder can be absent.
        Directory.CreateDirectory(Path.Combine(root, "app", "ZALMETIX", "GenFEA"))
        form.Show()
    End Sub

    ''' <summary>
    ''' This runs until Dispose closes the listener, which makes GetContext throw and ends the loop.
    ''' </summary>
    Private Sub Serve()
        Try
            Do
                Dim context = server.GetContext()
                ' For example, with answering = {"/update/gfaupdate.txt"}, a request for
                ' "/gateway" gets 404. The body "update" is still written whatever the status.
                context.Response.StatusCode = If(answering.Contains(context.Request.Url.AbsolutePath), 200, 404)
                Dim body = Text.Encoding.UTF8.GetBytes("update")
                context.Response.OutputStream.Write(body, 0, body.Length)
                context.Response.Close()
            Loop
        Catch ' the listener was closed
        End Try
    End Sub

    Private Function Shown(name As String) As String
        ' The lookup uses only the form's top-level controls, by name.
        Return form.Controls(name).Text
    End Function

    ' Clicks Start and pumps messages until the handler has finished; message boxes are closed
    ' by a timer and their captions kept in boxes.
    Private Sub RunChecks(docsFolderExists As Boolean, ParamArray answers As String())
        ' When this is False the docs folder never exists, which drives the missing-folder test.
        If docsFolderExists Then Directory.CreateDirectory(Path.Combine(root, "docs", "ZALMETIX", "FEA"))
        answering.AddRange(answers)
        Using closer As New Windows.Forms.Timer With {.Interval = 100}
            AddHandler closer.Tick, Sub()
                                        ' Any open form other than the main window counts as a
                                        ' message box. Its caption is recorded before it is
                                        ' closed.
                                        For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot form).ToList()
                                            boxes.Add(box.Text)
                                            box.Close()
                                        Next
                                    End Sub
            closer.Start()
            CType(form.Controls("btnStart"), Button).PerformClick()
            ' The wait ends when TextBox3 mentions the update host, whose line comes last in every
            ' expected result. Otherwise it stops after 30 seconds and the asserts then fail.
            Dim deadline = DateTime.Now.AddSeconds(30)
            Do Until Shown("TextBox3").Contains("updates.example") OrElse DateTime.Now > deadline
                Application.DoEvents()
                Thread.Sleep(10)
            Loop
        End Using
    End Sub

    <Fact>
    Public Sub MainWindowOpensWithItsResources()
        Assert.Equal("GenFEA System Diagnostic Tool", form.Text)
        Assert.Equal(32, form.Icon.Width)
        For Each name In {"PictureBox1", "PictureBox2", "PictureBox3", "PictureBox4", "PictureBox5"}
            Assert.NotNull(CType(form.Controls(name), PictureBox).Image)
        Next
    End Sub

    <Fact>
    Public Sub FullRunPasses()
        RunChecks(True, GatewayPath, UpdatePath)
        ' Both the normal and the short path are expected to read back as docsfolder, followed by
        ' the status line.
        Assert.Equal("Normal Path: " & form.docsfolder & vbCrLf & "Short Path: " & form.docsfolder & vbCrLf & "Docs path = OK", Shown("TextBox1"))
        Assert.EndsWith(vbCrLf & "App path = OK", Shown("TextBox2"))
        Assert.Equal("Connection to gateway.example is OK" & vbCrLf & "Connection to updates.example is OK", Shown("TextBox3"))
        Assert.Equal("Overall Diagnostic Result: PASS", Shown("lblResult"))
        Assert.Empty(boxes)
    End Sub

    <Fact>
    Public Sub GatewayNotAnsweringFails()
        RunChecks(True, UpdatePath)
        Assert.Equal("Cannot reach gateway.example" & vbCrLf & "Connection to updates.example is OK", Shown("TextBox3"))
        Assert.Equal("Overall Diagnostic Result: FAIL", Shown("lblResult"))
    End Sub

    <Fact>
    Public Sub UpdateDownloadFailingShowsErrorAndFails()
        RunChecks(True, GatewayPath)
        ' Exactly one box appears here, for the failed update download.
        Assert.Equal({"Error"}, boxes)
        Assert.Equal("Connection to gateway.example is OK" & vbCrLf & "Cannot reach updates.example", Shown("TextBox3"))
        Assert.Equal("Overall Diagnostic Result: FAIL", Shown("lblResult"))
    End Sub

    <Fact>
    Public Sub MissingDocumentsFolderShowsErrorAndFails()
        RunChecks(False, GatewayPath, UpdatePath)
        ' One box for the write, one for the download that has nowhere to go.
        Assert.Equal({"Error", "Error"}, boxes)
        Assert.EndsWith(vbCrLf & "Docs path = Error", Shown("TextBox1"))
        Assert.Equal("Overall Diagnostic Result: FAIL", Shown("lblResult"))
    End Sub

    <Fact>
    Public Sub ClosingDeletesTheFilesTheRunWrote()
        RunChecks(True, GatewayPath, UpdatePath)
        ' A full run is expected to leave these three files behind.
        Dim written = {form.docsfolder & "Test.txt", form.appDataPath & "\ZALMETIX\GenFEA\Test.txt", form.docsfolder & "test2.txt"}
        Assert.All(written, Sub(file) Assert.True(IO.File.Exists(file)))
        ' Closing the form must remove every file the run wrote.
        form.Close()
        Assert.All(written, Sub(file) Assert.False(IO.File.Exists(file)))
    End Sub

    ''' <summary>
    ''' The form is disposed before the listener closes, and the temp tree is removed last.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        server.Close()
        Directory.Delete(root, True)
    End Sub
End Class
