''' <summary>
''' Covers connecting: the start-up address dialog with its retry and saved settings, and connect
''' returning False for an absent or non-Modbus peer. The last test covers reads raising on a Modbus
''' exception answer.
''' </summary>
Public Class StartAndConnectTests

    ''' <summary>
    ''' From a first start (no saved settings); the saved settings are read back from their file.
    ''' </summary>
    <Fact>
    Public Sub AClosedPortBringsTheMessageAndTheDialogAgainThenConnectingFillsTheAddressAndSavesIt()
        Dim settings = Global.DynaviewModbusTCPclient.My.MySettings.Default
        ' Deletes saved user.config files whose path contains the test assembly's name; Reload
        ' then returns the settings to their defaults.
        For Each saved In IO.Directory.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "user.config", IO.SearchOption.AllDirectories)
            If saved.Contains(GetType(StartAndConnectTests).Assembly.GetName.Name) Then IO.File.Delete(saved)
        Next
        settings.Reload()
        Using h As New FormHarness(FormHarness.FreePort())
            Assert.Equal({"No Dynaview found at that address, try again"}, h.Messages)
            ' Two dialogs were answered, the failed one and the retry, with one message shown
            ' between them.
            Assert.Equal(2, h.DialogsAnswered)
            Assert.Equal("127.0.0.1|" & h.StandIn.Port & "|1", h.OnUi(Function() h.Form.tbRemoteIPAddr.Text & "|" & h.Form.tbRemotePort.Text & "|" & h.Form.tbRemoteID.Text))
            ' Reload reads the file again, so the assertions check the saved values rather than
            ' the ones in memory.
            settings.Reload()
            Assert.Equal("127.0.0.1", settings.IPaddress)
            Assert.Equal(h.StandIn.Port, settings.IPport)
        End Using
    End Sub

    <Fact>
    Public Sub ConnectIsFalseWhenNothingListens()
        ' A refused connection makes connect return False rather than throw.
        Assert.False(New Dynaview("127.0.0.1", FormHarness.FreePort()).connect)
    End Sub

    ''' <summary>
    ''' A peer that answers the first read with these bytes and closes: not Modbus, a Modbus
    ''' exception answer, a short answer.
    ''' </summary>
    <Theory>
    <InlineData("48-54-54-50-2F-31-2E-30-20-34-30-30-0D-0A")>
    <InlineData("00-01-00-00-00-03-01-83-02")>
    <InlineData("00-01-00-00-00-03-01-03-02")>
    Public Sub ConnectIsFalseWhenThePeerDoesNotAnswerAReadAsModbus(ByVal reply As String)
        Dim port As Integer = FormHarness.FreePort()
        Dim peer As New System.Net.Sockets.TcpListener(System.Net.IPAddress.Loopback, port)
        peer.Start()
        Dim answering = Threading.Tasks.Task.Run(
            Sub()
                Using client = peer.AcceptTcpClient()
                    ' A Modbus TCP read request is 12 bytes: a 7-byte header followed by function,
                    ' address and count.
                    Dim request(11) As Byte
                    client.GetStream.Read(request, 0, request.Length)
                    Dim bytes As Byte() = reply.Split("-"c).Select(Function(b) Convert.ToByte(b, 16)).ToArray
                    client.GetStream.Write(bytes, 0, bytes.Length)
                End Using
            End Sub)
        Assert.False(New Dynaview("127.0.0.1", port).connect)
        ' Waiting lets the peer finish writing before the listener stops.
        answering.Wait()
        peer.Stop()
    End Sub

    <Fact>
    Public Sub AnExceptionAnswerRaises()
        Dim standIn As New Instrument
        standIn.Start(FormHarness.FreePort())
        Dim link As New Dynaview("127.0.0.1", standIn.Port)
        Assert.True(link.connect)
        Dim raised = Assert.Throws(Of System.IO.IOException)(Function() link.ReadRegisters(RegisterMap.Size, 1))
        Assert.Equal("Modbus exception 2", raised.Message)
        standIn.Stop()
    End Sub

End Class
