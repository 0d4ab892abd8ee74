' A plain stand-in for the Dynaview instrument, which is a device and is not rebuilt here: a small
' Modbus TCP server on 127.0.0.1 that holds the registers of RegisterMap, answers functions 3 and
' 16 on them, and reacts to what the test panel writes. It serves only what was written to it or
' what its reactions computed.
Public Class Instrument
    Private ReadOnly registers(RegisterMap.Size - 1) As UShort
    Private listener As System.Net.Sockets.TcpListener

    Private Shared ReadOnly LengthUnitNames As String() = {"inches", "feet", "meters", "centimeters", "millimeters", "yards"}
    Private Shared ReadOnly SpeedUnitNames As String() = {"inches/sec", "inches/min", "feet/min", "centimeters/sec", "meters/sec", "meters/min", "yards/min"}

    ''' <summary>
    ''' The port it listens on; Start with port 0 takes a free one.
    ''' </summary>
    Public Property Port As Integer

    Public Sub Start(ByVal portNumber As Integer)
        listener = New System.Net.Sockets.TcpListener(System.Net.IPAddress.Loopback, portNumber)
        listener.Start()
        Port = CType(listener.LocalEndpoint, System.Net.IPEndPoint).Port
        Dim accepting As New System.Threading.Thread(AddressOf AcceptClients)
        accepting.IsBackground = True
        accepting.Start()
    End Sub

    Public Sub [Stop]()
        listener.Stop()
    End Sub

    ''' <summary>
    ''' Reads registers as function 3 does; a read that takes in the Status register flips the
    ''' Heartbeat bit first.
    ''' </summary>
    Public Function Read(ByVal start As Integer, ByVal count As Integer) As UShort()
        SyncLock registers
            If start <= RegisterMap.Status AndAlso RegisterMap.Status < start + count Then
                registers(RegisterMap.Status) = registers(RegisterMap.Status) Xor CUShort(RegisterMap.HeartbeatBit)
            End If
            Dim values(count - 1) As UShort
            Array.Copy(registers, start, values, 0, count)
            Return values
        End SyncLock
    End Function

    ''' <summary>
    ''' Writes registers as function 16 does, then reacts to the commands among them.
    ''' </summary>
    Public Sub Write(ByVal start As Integer, ByVal values As UShort())
        SyncLock registers
            Store(start, values)
            For register As Integer = start To start + values.Length - 1
                Select Case register
                    Case RegisterMap.Echo
                        SetFlag(RegisterMap.EchoBit, registers(register) <> 0)
                    Case RegisterMap.RemoteEna
                        SetFlag(RegisterMap.ModbusRWBit, registers(register) <> 0)
                    Case RegisterMap.Command
                        Select Case registers(register)
                            Case RegisterMap.NewRollCommand
                                Store(RegisterMap.RollLength, FromSingle(0))
                                Store(RegisterMap.ImageCount, FromInteger(0))
                                Store(RegisterMap.RollStartTime, FromText(Now.ToString("yyyy-MM-dd HH:mm:ss"), RegisterMap.TimeChars))
                            Case RegisterMap.AckAlarmCommand
                                SetFlag(RegisterMap.LimitAlarmActiveBit Or RegisterMap.WarningAlarmActiveBit, False)
                            Case RegisterMap.LoadRecipeCommand
                                LoadRecipe()
                        End Select
                End Select
            Next
        End SyncLock
    End Sub

    ''' <summary>
    ''' With ModbusRW set, the recipe buffer becomes the active recipe that the state shows;
    ''' without it, RecipeLoadErr is set and the active recipe stays.
    ''' </summary>
    Private Sub LoadRecipe()
        Dim allowed As Boolean = (registers(RegisterMap.Status) And RegisterMap.ModbusRWBit) <> 0
        SetFlag(RegisterMap.RecipeLoadErrBit, Not allowed)
        If Not allowed Then Return
        Array.Copy(registers, RegisterMap.RecipeBufferName, registers, RegisterMap.RecipeName, RegisterMap.NameChars \ 2)
        Array.Copy(registers, RegisterMap.RecipeBufferDescription, registers, RegisterMap.RecipeDescription, RegisterMap.DescriptionChars \ 2)
        Array.Copy(registers, RegisterMap.RecipeTargetValue, registers, RegisterMap.TargetValue, 2)
        Store(RegisterMap.ImageLengthUnits, FromText(LengthUnitNames(registers(RegisterMap.RecipeLengthUnits)), RegisterMap.UnitChars))
        Store(RegisterMap.SpeedUnits, FromText(SpeedUnitNames(registers(RegisterMap.RecipeSpeedUnits)), RegisterMap.UnitChars))
    End Sub

    Private Sub Store(ByVal start As Integer, ByVal values As UShort())
        values.CopyTo(registers, start)
    End Sub

    Private Sub SetFlag(ByVal mask As Integer, ByVal isSet As Boolean)
        registers(RegisterMap.Status) = CUShort(If(isSet, registers(RegisterMap.Status) Or mask, registers(RegisterMap.Status) And Not mask))
    End Sub

    Private Sub AcceptClients()
        Try
            Do
                Dim client As System.Net.Sockets.TcpClient = listener.AcceptTcpClient()
                Dim serving As New System.Threading.Thread(Sub() Serve(client))
                serving.IsBackground = True
                serving.Start()
            Loop
        Catch ex As System.Net.Sockets.SocketException
            ' The listener was stopped.
        End Try
    End Sub

    ''' <summary>
    ''' Answers one client's requests until it closes: MBAP header, then the request's PDU.
    ''' </summary>
    Private Sub Serve(ByVal client As System.Net.Sockets.TcpClient)
        Using client
            Dim stream As System.Net.Sockets.NetworkStream = client.GetStream
            Try
                Do
                    Dim header As Byte() = Dynaview.ReadExactly(stream, 7)
                    Dim fields As UShort() = FromBytes(header, 0, 3)
                    Dim pdu As Byte() = Dynaview.ReadExactly(stream, fields(2) - 1)
                    Dim answer As Byte() = Dynaview.Frame(fields(0), header(6), Reply(pdu))
                    stream.Write(answer, 0, answer.Length)
                Loop
            Catch ex As Exception
                ' The client closed the connection or sent something that is not Modbus TCP.
            End Try
        End Using
    End Sub

    Private Function Reply(ByVal pdu As Byte()) As Byte()
        Dim functionCode As Byte = pdu(0)
        If (functionCode <> Dynaview.ReadHolding AndAlso functionCode <> Dynaview.WriteMultiple) OrElse pdu.Length < 5 Then
            Return New Byte() {CByte(functionCode Or &H80), 1}
        End If
        Dim start As Integer = FromBytes(pdu, 1, 1)(0)
        Dim count As Integer = FromBytes(pdu, 3, 1)(0)
        If count < 1 OrElse count > 125 OrElse start + count > RegisterMap.Size Then
            Return New Byte() {CByte(functionCode Or &H80), 2}
        End If
        If functionCode = Dynaview.ReadHolding Then
            Return New Byte() {functionCode, CByte(2 * count)}.Concat(ToBytes(Read(start, count))).ToArray
        End If
        If pdu.Length < 6 + 2 * count Then
            Return New Byte() {CByte(functionCode Or &H80), 3}
        End If
        Write(start, FromBytes(pdu, 6, count))
        Return New Byte() {functionCode, pdu(1), pdu(2), pdu(3), pdu(4)}
    End Function
End Class
