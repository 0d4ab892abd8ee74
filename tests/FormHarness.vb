<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the real DynaviewModbusClient on a UI thread of its own against the stand-in run in this
''' process, answers its getAddress dialog with 127.0.0.1 and the ports given (then the
''' stand-in's), and closes the message boxes it shows, keeping their texts.
''' </summary>
Friend NotInheritable Class FormHarness
    Implements IDisposable

    Public ReadOnly StandIn As New Instrument
    Public Form As DynaviewModbusClient
    Public ReadOnly Messages As New List(Of String)
    Public DialogsAnswered As Integer
    Private ReadOnly ports As Queue(Of Integer)
    Private ReadOnly ui As System.Threading.Thread
    Private ReadOnly loaded As New System.Threading.ManualResetEventSlim

    Public Sub New(ByVal ParamArray dialogPorts As Integer())
        StandIn.Start(FreePort())
        ports = New Queue(Of Integer)(dialogPorts.Concat({StandIn.Port}))
        ui = New System.Threading.Thread(AddressOf RunForm)
        ui.SetApartmentState(System.Threading.ApartmentState.STA)
        ui.Start()
        Assert.True(loaded.Wait(20000), "the form did not load")
        WaitFor(Function() Form.tbRemoteID.Text = "1")
    End Sub

    ''' <summary>
    ''' A port that nothing listens on now.
    ''' </summary>
    Public Shared Function FreePort() As Integer
        Dim random As New Random
        Do
            Dim port As Integer = random.Next(20000, 32000)
            Dim probe As New System.Net.Sockets.TcpListener(System.Net.IPAddress.Loopback, port)
            Try
                probe.Start()
                probe.Stop()
                Return port
            Catch ex As System.Net.Sockets.SocketException
            End Try
        Loop
    End Function

    Private Sub RunForm()
        Form = New DynaviewModbusClient
        AddHandler Form.Load, Sub() loaded.Set()
        Using answering As New Timer With {.Interval = 50}
            AddHandler answering.Tick, AddressOf AnswerDialogs
            answering.Start()
            Application.Run(Form)
        End Using
    End Sub

    Private Sub AnswerDialogs(ByVal sender As Object, ByVal e As EventArgs)
        For Each open As Form In Application.OpenForms.Cast(Of Form).ToList
            If open Is Form OrElse Not open.Visible Then Continue For
            Dim dialog As getAddress = TryCast(open, getAddress)
            If dialog IsNot Nothing Then
                DialogsAnswered += 1
                dialog.tbAddress.Text = "127.0.0.1"
                dialog.nudPort.Value = ports.Dequeue
                dialog.btnOK.PerformClick()
            Else
                ' Mono's message box keeps its text in this field.
                Dim text = open.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Messages.Add(If(text Is Nothing, open.Text, CStr(text.GetValue(open))))
                open.Close()
            End If
        Next
    End Sub

    Public Function OnUi(Of T)(ByVal work As Func(Of T)) As T
        Return CType(Form.Invoke(work), T)
    End Function

    Public Sub OnUi(ByVal work As Action)
        Form.Invoke(work)
    End Sub

    Public Sub WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal what As String = "the form")
        Dim watch = Stopwatch.StartNew
        While Not OnUi(condition)
            If watch.ElapsedMilliseconds > 15000 Then Throw New TimeoutException("Waited in vain for " & what)
            System.Threading.Thread.Sleep(50)
        End While
    End Sub

    ''' <summary>
    ''' Does work on the UI thread, where no poll can run between its steps, then waits for a poll
    ''' that read the instrument after it: the Heartbeat box changes at each read.
    ''' </summary>
    Public Sub ThenTick(ByVal work As Action)
        Dim heartbeat As Boolean = OnUi(Function()
                                             work()
                                             Return Form.cbHeartbeat.Checked
                                         End Function)
        WaitFor(Function() Form.cbHeartbeat.Checked <> heartbeat, "the next poll")
    End Sub

    ''' <summary>
    ''' Writes registers of the stand-in, then waits for the next poll.
    ''' </summary>
    Public Sub SetRegisters(ByVal register As Integer, ByVal values As UShort())
        ThenTick(Sub() StandIn.Write(register, values))
    End Sub

    Public Function Closed() As Boolean
        Return ui.Join(10000)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If ui.IsAlive Then Form.BeginInvoke(New Action(AddressOf Form.Close))
        Closed()
        StandIn.Stop()
    End Sub
End Class
