Imports System.Reflection

' What the tests share: the settings files in the startup folder (the test exe's own bin
' folder), answers to the modal dialogs, and the message loop.
Friend Module Helpers

    Friend ReadOnly Folder As String = Application.StartupPath

    Friend Const Device1 As String = "Pocket ñ"
    Friend Const Password As String = "al pine""x@:/"

    ' Lays conf.ini and device.ini anew: device 1 is set up, devices 2 and 3 are not. conf
    ' holds the [Suite] keys besides Version, separated by "|".
    Friend Sub Prepare(Optional ByVal conf As String = "First=0|LastDevice=1|connection=tunnel|checkupdates=0")
        WriteIni("conf.ini", "[Suite]|Version=2.7|" & conf)
        WriteIni("device.ini", "[Device1]|Name=" & Device1 & "|Model=iPod Touch|Firmware=2.0.1|Size=16 GB|" & _
            "TunnelIp=127.0.0.1|WiFiIp=127.0.0.9|Port=22|Password=" & Password & "|ConfDone=1||" & _
            "[Device2]|Name=Phone|Model=iPhone 3G|ConfDone=0||[Device3]|Name=Spare|ConfDone=0")
    End Sub

    Friend Sub WriteIni(ByVal name As String, ByVal lines As String)
        File.WriteAllText(Path.Combine(Folder, name), lines.Replace("|", vbCrLf) & vbCrLf)
    End Sub

    Friend Function ReadIni(ByVal name As String) As String
        Return File.ReadAllText(Path.Combine(Folder, name))
    End Function

    ' The main window as the program makes it: the default instance, which its dialogs reach too.
    Friend Function MainWindow() As suite
        Return My.MyProject.Forms.suite
    End Function

    ' Runs the message loop until done is true, for at most ten seconds.
    Friend Function Pump(ByVal done As Func(Of Boolean)) As Boolean
        Dim watch As Stopwatch = Stopwatch.StartNew()
        Do Until done()
            If watch.ElapsedMilliseconds > 10000 Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return True
    End Function

    ' Runs change, then the message loop until the picture that it set by ImageLocation has
    ' loaded: Mono's PictureBox refuses a new ImageLocation while one is still loading.
    Friend Sub Loaded(ByVal box As PictureBox, ByVal change As Action)
        Dim done As Boolean
        Dim handler As ComponentModel.AsyncCompletedEventHandler = Sub(sender, e) done = True
        AddHandler box.LoadCompleted, handler
        change()
        Pump(Function() done)
        RemoveHandler box.LoadCompleted, handler
    End Sub

    ' Raises a control's event as a person's mouse would: "OnClick", "OnMouseEnter"...
    Friend Sub Raise(ByVal control As Control, ByVal handler As String)
        GetType(Control).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    ' The text of a MsgBox as Mono's message box form holds it.
    Friend Function MessageText(ByVal box As Form) As String
        Return box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)
    End Function

    ' Answers a web request on a loopback port with body, as the update server would, and makes
    ' that port the proxy of the requests that follow. Requests holds each request line.
    Friend Class UpdateServer
        Implements IDisposable

        Private ReadOnly listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Friend ReadOnly Requests As New Collections.Concurrent.ConcurrentQueue(Of String)

        Friend Sub New(ByVal body As String)
            listener.Start()
            Dim serve As New Threading.Thread(
                Sub()
                    Try
                        Do
                            Using client As Net.Sockets.TcpClient = listener.AcceptTcpClient()
                                Dim stream As Net.Sockets.NetworkStream = client.GetStream()
                                Dim reader As New StreamReader(stream)
                                Requests.Enqueue(reader.ReadLine())
                                Do While reader.ReadLine() <> ""
                                Loop
                                Dim answer As Byte() = Text.Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" & vbCrLf & _
                                    "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf & body)
                                stream.Write(answer, 0, answer.Length)
                            End Using
                        Loop
                    Catch stopped As Exception
                    End Try
                End Sub) With {.IsBackground = True}
            serve.Start()
            Net.WebRequest.DefaultWebProxy = New Net.WebProxy("127.0.0.1", CType(listener.LocalEndpoint, Net.IPEndPoint).Port)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            listener.Stop()
        End Sub
    End Class

End Module

' Acts on the first modal form of type T that shows, as a person at the dialog would.
Friend Class Answer(Of T As Form)
    Implements IDisposable

    Private WithEvents timer As New Timer With {.Interval = 50}
    Private ReadOnly act As Action(Of T)
    Friend Shown As Boolean

    Friend Sub New(ByVal act As Action(Of T))
        Me.act = act
        timer.Start()
    End Sub

    Private Sub timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
        Dim dialog As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If dialog Is Nothing Then Return
        timer.Stop()
        Shown = True
        act(dialog)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class
