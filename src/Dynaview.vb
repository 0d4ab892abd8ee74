Namespace DynaviewModbus

    ''' <summary>
    ''' The link to one instrument over Modbus TCP, framed here: MBAP header, unit id 1, function 3
    ''' to read and 16 to write the holding registers of RegisterMap.
    ''' </summary>
    Public Class Dynaview
        ''' <summary>
        ''' Sent as the unit id byte of every request frame; Transact does not compare the unit id
        ''' that comes back in the answer.
        ''' </summary>
        Private Const UnitId As Byte = 1
        Friend Const ReadHolding As Byte = 3
        Friend Const WriteMultiple As Byte = 16
        ''' <summary>
        ''' Bounds the connect wait in connect and, through the stream timeouts, each single socket
        ''' read or write, so a silent instrument makes a call fail after about three seconds
        ''' instead of hanging.
        ''' </summary>
        Private Const TimeoutMs As Integer = 3000

        Private ReadOnly address As String
        Private ReadOnly portNumber As Integer
        ''' <summary>
        ''' Set by connect, and every register call goes through stream, so connect must have
        ''' returned True before any other method is used.
        ''' </summary>
        Private client As System.Net.Sockets.TcpClient
        Private stream As System.Net.Sockets.NetworkStream
        ''' <summary>
        ''' Last transaction id sent. Transact increments it before each request, so the first
        ''' request carries 1, and after 65535 the id wraps to 0.
        ''' </summary>
        Private transaction As Integer

        Public Sub New(ByVal addr As String, ByVal port As Integer)
            address = addr
            portNumber = port
        End Sub

        ''' <summary>
        ''' True when the instrument answers a read; False, without throwing, when nothing at the
        ''' address does (refused, no answer in time, not Modbus).
        ''' </summary>
        Public Function connect() As Boolean
            client = New System.Net.Sockets.TcpClient
            Try
                ' The connect is started asynchronously so the wait can be cut at TimeoutMs. A
                ' timeout is turned into an exception so it takes the same False path as a refused
                ' connection.
                Dim pending As IAsyncResult = client.BeginConnect(address, portNumber, Nothing, Nothing)
                If Not pending.AsyncWaitHandle.WaitOne(TimeoutMs) Then Throw New TimeoutException()
                client.EndConnect(pending)
                stream = client.GetStream
                stream.ReadTimeout = TimeoutMs
                stream.WriteTimeout = TimeoutMs
                ' A one-register read of Status proves that the peer answers in Modbus framing.
                ' Any failure here, such as a short, foreign or exception answer, lands in the
                ' Catch and gives False.
                ReadRegisters(RegisterMap.Status, 1)
                Return True
            Catch ex As Exception
                ' Callers only ever see False from a failed attempt, never the exception; the
                ' socket of that attempt is closed here.
                client.Close()
                Return False
            End Try
        End Function

        Public Function GetState() As State
            Dim regs As UShort() = ReadRegisters(RegisterMap.Status, RegisterMap.StateCount)
            Dim at = Function(register As Integer) register - RegisterMap.Status
            ' Status is a single register, widened to Integer so it can be masked with the bit
            ' constants.
            Dim flags As Integer = regs(at(RegisterMap.Status))
            Dim myState As New State
            myState.status.SaveDataF = (flags And RegisterMap.SaveDataBit) <> 0
            myState.status.PauseDataF = (flags And RegisterMap.PauseDataBit) <> 0
            myState.status.Heartbeat = (flags And RegisterMap.HeartbeatBit) <> 0
            myState.status.Echo = (flags And RegisterMap.EchoBit) <> 0
            myState.status.LimitAlarmPresent = (flags And RegisterMap.LimitAlarmPresentBit) <> 0
            myState.status.WarningAlarmPresent = (flags And RegisterMap.WarningAlarmPresentBit) <> 0
            myState.status.ProcessSteady = (flags And RegisterMap.ProcessSteadyBit) <> 0
            myState.status.ModbusRecipeLoadErr = (flags And RegisterMap.RecipeLoadErrBit) <> 0
            myState.status.ModbusRW = (flags And RegisterMap.ModbusRWBit) <> 0
            myState.LimitAlarmActive = (flags And RegisterMap.LimitAlarmActiveBit) <> 0
            myState.WarningAlarmActive = (flags And RegisterMap.WarningAlarmActiveBit) <> 0
            ' A Single or an Integer spans two registers, high word first: LengthAvg at address 1
            ' is built from regs(1) and regs(2).
            myState.LengthAvg = ToSingle(regs, at(RegisterMap.LengthAvg))
            myState.LengthAvgCount = ToInteger(regs, at(RegisterMap.LengthAvgCount))
            myState.TargetValue = ToSingle(regs, at(RegisterMap.TargetValue))
            myState.ImageCount = ToInteger(regs, at(RegisterMap.ImageCount))
            myState.RollLength = ToSingle(regs, at(RegisterMap.RollLength))
            myState.WebSpeed = ToSingle(regs, at(RegisterMap.WebSpeed))
            ' A text takes chars / 2 registers, so the 10-character FolderName spans registers 13
            ' to 17; ToText trims its trailing zeros and spaces.
            myState.FolderName = ToText(regs, at(RegisterMap.FolderName), RegisterMap.NameChars)
            myState.FolderDescription = ToText(regs, at(RegisterMap.FolderDescription), RegisterMap.DescriptionChars)
            myState.JobName = ToText(regs, at(RegisterMap.JobName), RegisterMap.NameChars)
            myState.RollName = ToText(regs, at(RegisterMap.RollName), RegisterMap.NameChars)
            myState.RecipeName = ToText(regs, at(RegisterMap.RecipeName), RegisterMap.NameChars)
            myState.RecipeDescription = ToText(regs, at(RegisterMap.RecipeDescription), RegisterMap.DescriptionChars)
            myState.ImageLengthUnits = ToText(regs, at(RegisterMap.ImageLengthUnits), RegisterMap.UnitChars)
            myState.SpeedUnits = ToText(regs, at(RegisterMap.SpeedUnits), RegisterMap.UnitChars)
            myState.RollLengthUnits = ToText(regs, at(RegisterMap.RollLengthUnits), RegisterMap.UnitChars)
            myState.RollStartTime = ToText(regs, at(RegisterMap.RollStartTime), RegisterMap.TimeChars)
            Return myState
        End Function

        Public Sub SetEcho(ByVal echo As Boolean)
            ' A single-register write of 1 or 0, which the instrument mirrors into the Echo status
            ' bit, so a later GetState can confirm the round trip.
            WriteRegisters(RegisterMap.Echo, New UShort() {If(echo, 1US, 0US)})
        End Sub

        ''' <summary>
        ''' The instrument ends the roll and starts a new one.
        ''' </summary>
        Public Sub NewRoll()
            ' Command is shared by all three commands; only the code written into it tells them
            ' apart.
            WriteRegisters(RegisterMap.Command, New UShort() {RegisterMap.NewRollCommand})
        End Sub

        ''' <summary>
        ''' The instrument clears its active alarms.
        ''' </summary>
        Public Sub AckAlarm()
            WriteRegisters(RegisterMap.Command, New UShort() {RegisterMap.AckAlarmCommand})
        End Sub

        ''' <summary>
        ''' Turns remote recipe management (the ModbusRW flag) on or off.
        ''' </summary>
        Public Sub RemoteEna(ByVal enable As Boolean)
            WriteRegisters(RegisterMap.RemoteEna, New UShort() {If(enable, 1US, 0US)})
        End Sub

        ''' <summary>
        ''' Asks the instrument to make the recipe buffer its active recipe; it sets the
        ''' RecipeLoadErr flag instead when ModbusRW is off.
        ''' </summary>
        Public Sub LoadRecipe()
            WriteRegisters(RegisterMap.Command, New UShort() {RegisterMap.LoadRecipeCommand})
        End Sub

        Public Function GetRecipe() As Recipe
            ' The recipe buffer is read as one block of 62 registers, addresses 300 to 361. at
            ' subtracts RecipeFlags (300), so WheelFactor at 328 is regs(28) and regs(29).
            Dim regs As UShort() = ReadRegisters(RegisterMap.RecipeFlags, RegisterMap.RecipeCount)
            Dim at = Function(register As Integer) register - RegisterMap.RecipeFlags
            Dim flags As Integer = regs(at(RegisterMap.RecipeFlags))
            Dim myRecipe As New Recipe
            myRecipe.FixedAvgEna = (flags And RegisterMap.FixedAvgBit) <> 0
            myRecipe.WarningAlarmsEna = (flags And RegisterMap.WarningAlarmsBit) <> 0
            myRecipe.LimitAlarmsEna = (flags And RegisterMap.LimitAlarmsBit) <> 0
            myRecipe.EyeLightOnDarkEna = (flags And RegisterMap.EyeLightOnDarkBit) <> 0
            myRecipe.TextReportsEna = (flags And RegisterMap.TextReportsBit) <> 0
            myRecipe.GraphicReportsEna = (flags And RegisterMap.GraphicReportsBit) <> 0
            myRecipe.RetainReportsEna = (flags And RegisterMap.RetainReportsBit) <> 0
            myRecipe.ContinuiousReportsEna = (flags And RegisterMap.ContinuiousReportsBit) <> 0
            myRecipe.EyeGatingEna = (flags And RegisterMap.EyeGatingBit) <> 0
            myRecipe.EyeAutoEna = (flags And RegisterMap.EyeAutoBit) <> 0
            myRecipe.RecipeName = ToText(regs, at(RegisterMap.RecipeBufferName), RegisterMap.NameChars)
            myRecipe.RecipeDescription = ToText(regs, at(RegisterMap.RecipeBufferDescription), RegisterMap.DescriptionChars)
            ' The unit fields are taken as raw register values, an index rather than the unit text
            ' that State carries.
            myRecipe.ImageLengthUnits = regs(at(RegisterMap.RecipeLengthUnits))
            myRecipe.WebSpeedUnits = regs(at(RegisterMap.RecipeSpeedUnits))
            myRecipe.WheelFactor = ToSingle(regs, at(RegisterMap.WheelFactor))
            myRecipe.PWMspan = ToSingle(regs, at(RegisterMap.PWMspan))
            myRecipe.TargetValue = ToSingle(regs, at(RegisterMap.RecipeTargetValue))
            myRecipe.ChartWidth = ToSingle(regs, at(RegisterMap.ChartWidth))
            myRecipe.IgnoreFootage = ToSingle(regs, at(RegisterMap.IgnoreFootage))
            myRecipe.HighLimitAlarm = ToSingle(regs, at(RegisterMap.HighLimitAlarm))
            myRecipe.HighWarningAlarm = ToSingle(regs, at(RegisterMap.HighWarningAlarm))
            myRecipe.LowLimitAlarm = ToSingle(regs, at(RegisterMap.LowLimitAlarm))
            myRecipe.LowWarningAlarm = ToSingle(regs, at(RegisterMap.LowWarningAlarm))
            myRecipe.MinumumPrescaleValue = ToInteger(regs, at(RegisterMap.MinumumPrescaleValue))
            myRecipe.AvgNumber = ToInteger(regs, at(RegisterMap.AvgNumber))
            myRecipe.ReportSamplingInterval = ToSingle(regs, at(RegisterMap.ReportSamplingInterval))
            myRecipe.SamplesPerInterval = ToInteger(regs, at(RegisterMap.SamplesPerInterval))
            myRecipe.ChartCal = ToSingle(regs, at(RegisterMap.ChartCal))
            myRecipe.EyeGateOffset = ToSingle(regs, at(RegisterMap.EyeGateOffset))
            myRecipe.EyeGateWidth = ToSingle(regs, at(RegisterMap.EyeGateWidth))
            myRecipe.GatesPerSync = ToInteger(regs, at(RegisterMap.GatesPerSync))
            Return myRecipe
        End Function

        Public Sub PutRecipe(ByVal myRecipe As Recipe)
            ' A zeroed buffer for the whole 62-register block. The put calls below fill every
            ' register from 300 to 361, so the single write replaces the entire recipe buffer.
            Dim regs(RegisterMap.RecipeCount - 1) As UShort
            ' put places values at their register's offset in regs; a value reaching past the end
            ' of the block makes CopyTo throw.
            Dim put = Sub(register As Integer, values As UShort()) values.CopyTo(regs, register - RegisterMap.RecipeFlags)
            ' bit yields the mask or 0, and the Or of all ten results forms the flags register.
            ' The highest mask is &H200, so the result fits a UShort.
            Dim bit = Function(isSet As Boolean, mask As Integer) If(isSet, mask, 0)
            put(RegisterMap.RecipeFlags, New UShort() {CUShort(bit(myRecipe.FixedAvgEna, RegisterMap.FixedAvgBit) Or
                bit(myRecipe.WarningAlarmsEna, RegisterMap.WarningAlarmsBit) Or
                bit(myRecipe.LimitAlarmsEna, RegisterMap.LimitAlarmsBit) Or
                bit(myRecipe.EyeLightOnDarkEna, RegisterMap.EyeLightOnDarkBit) Or
                bit(myRecipe.TextReportsEna, RegisterMap.TextReportsBit) Or
                bit(myRecipe.GraphicReportsEna, RegisterMap.GraphicReportsBit) Or
                bit(myRecipe.RetainReportsEna, RegisterMap.RetainReportsBit) Or
                bit(myRecipe.ContinuiousReportsEna, RegisterMap.ContinuiousReportsBit) Or
                bit(myRecipe.EyeGatingEna, RegisterMap.EyeGatingBit) Or
                bit(myRecipe.EyeAutoEna, RegisterMap.EyeAutoBit))})
            ' FromText cuts a longer name to 10 characters and pads a shorter one with zeros, so
            ' the field always fills exactly its 5 registers.
            put(RegisterMap.RecipeBufferName, FromText(myRecipe.RecipeName, RegisterMap.NameChars))
            put(RegisterMap.RecipeBufferDescription, FromText(myRecipe.RecipeDescription, RegisterMap.DescriptionChars))
            ' CUShort throws OverflowException for a unit index below 0 or above 65535, before
            ' anything is sent.
            put(RegisterMap.RecipeLengthUnits, New UShort() {CUShort(myRecipe.ImageLengthUnits)})
            put(RegisterMap.RecipeSpeedUnits, New UShort() {CUShort(myRecipe.WebSpeedUnits)})
            put(RegisterMap.WheelFactor, FromSingle(myRecipe.WheelFactor))
            put(RegisterMap.PWMspan, FromSingle(myRecipe.PWMspan))
            put(RegisterMap.RecipeTargetValue, FromSingle(myRecipe.TargetValue))
            put(RegisterMap.ChartWidth, FromSingle(myRecipe.ChartWidth))
            put(RegisterMap.IgnoreFootage, FromSingle(myRecipe.IgnoreFootage))
            put(RegisterMap.HighLimitAlarm, FromSingle(myRecipe.HighLimitAlarm))
            put(RegisterMap.HighWarningAlarm, FromSingle(myRecipe.HighWarningAlarm))
            put(RegisterMap.LowLimitAlarm, FromSingle(myRecipe.LowLimitAlarm))
            put(RegisterMap.LowWarningAlarm, FromSingle(myRecipe.LowWarningAlarm))
            put(RegisterMap.MinumumPrescaleValue, FromInteger(myRecipe.MinumumPrescaleValue))
            put(RegisterMap.AvgNumber, FromInteger(myRecipe.AvgNumber))
            put(RegisterMap.ReportSamplingInterval, FromSingle(myRecipe.ReportSamplingInterval))
            put(RegisterMap.SamplesPerInterval, FromInteger(myRecipe.SamplesPerInterval))
            put(RegisterMap.ChartCal, FromSingle(myRecipe.ChartCal))
            put(RegisterMap.EyeGateOffset, FromSingle(myRecipe.EyeGateOffset))
            put(RegisterMap.EyeGateWidth, FromSingle(myRecipe.EyeGateWidth))
            put(RegisterMap.GatesPerSync, FromInteger(myRecipe.GatesPerSync))
            ' The 62 registers go out in one function 16 request of 5 + 124 data bytes; the byte
            ' count of 124 fits in its single byte.
            WriteRegisters(RegisterMap.RecipeFlags, regs)
        End Sub

        ''' <summary>
        ''' The request data is start and count as two big-endian words; CUShort throws
        ''' OverflowException for a negative start or count.
        ''' </summary>
        Friend Function ReadRegisters(ByVal start As Integer, ByVal count As Integer) As UShort()
            Dim answer As Byte() = Transact(ReadHolding, ToBytes(New UShort() {CUShort(start), CUShort(count)}))
            ' The answer must start with a byte count of exactly 2 * count and hold that many
            ' bytes after it, which is 214 for the 107-register state read. A count above 127 can
            ' never match, because the byte count is one byte.
            If answer.Length < 1 + 2 * count OrElse answer(0) <> 2 * count Then
                Throw New System.IO.IOException("Short Modbus answer")
            End If
            ' Offset 1 skips the byte count.
            Return FromBytes(answer, 1, count)
        End Function

        Friend Sub WriteRegisters(ByVal start As Integer, ByVal regs As UShort())
            ' The request data is 5 + 2n bytes: start, count, byte count, then n registers. One
            ' register gives 7 bytes.
            Dim request(4 + 2 * regs.Length) As Byte
            ToBytes(New UShort() {CUShort(start), CUShort(regs.Length)}).CopyTo(request, 0)
            ' CByte overflows for more than 127 registers, so such a write throws
            ' OverflowException before anything is sent.
            request(4) = CByte(2 * regs.Length)
            ToBytes(regs).CopyTo(request, 5)
            ' A function 16 answer echoes start and count in 4 bytes; only its length is checked
            ' here, not the echoed values.
            If Transact(WriteMultiple, request).Length < 4 Then
                Throw New System.IO.IOException("Short Modbus answer")
            End If
        End Sub

        ''' <summary>
        ''' Sends one request and returns the answer's data after the function code; an exception
        ''' answer or a short answer raises.
        ''' </summary>
        Private Function Transact(ByVal functionCode As Byte, ByVal data As Byte()) As Byte()
            ' Masking to 16 bits keeps the id within a UShort, which Frame needs for CUShort and
            ' which the answer check below compares against.
            transaction = (transaction + 1) And &HFFFF
            ' pdu holds the function code followed by the data, data.Length + 1 bytes in all.
            Dim pdu(data.Length) As Byte
            pdu(0) = functionCode
            data.CopyTo(pdu, 1)
            Dim request As Byte() = Frame(transaction, UnitId, pdu)
            ' The answer is read right after the write and matched by transaction id, so requests
            ' on one link must not overlap; nothing here serialises calls from several threads.
            stream.Write(request, 0, request.Length)

            ' The MBAP header is 7 bytes: transaction, protocol and length words, then the unit
            ' byte. Only the three words are decoded, and protocol and unit are not checked.
            Dim header As UShort() = FromBytes(ReadExactly(stream, 7), 0, 3)
            ' length counts the unit byte plus the PDU, so the PDU is length - 1 bytes. Below 2
            ' there is no room for a function code.
            Dim length As Integer = header(2)
            ' An id other than the one just sent is refused instead of being taken for this
            ' answer, for example the late answer to a request that timed out earlier.
            If length < 2 OrElse header(0) <> transaction Then
                Throw New System.IO.IOException("Not a Modbus answer")
            End If
            Dim body As Byte() = ReadExactly(stream, length - 1)
            ' An exception answer repeats the function code with its high bit set, so 3 becomes
            ' &H83. The exception code follows, reported as 0 when it is missing.
            If body(0) = (functionCode Or &H80) Then
                Throw New System.IO.IOException("Modbus exception " & If(body.Length > 1, body(1), 0))
            ElseIf body(0) <> functionCode Then
                Throw New System.IO.IOException("Not a Modbus answer")
            End If
            ' answer drops the function code, leaving body.Length - 1 bytes; it is empty when the
            ' body is only the code.
            Dim answer(body.Length - 2) As Byte
            Array.Copy(body, 1, answer, 0, answer.Length)
            Return answer
        End Function

        ''' <summary>
        ''' The MBAP header (transaction, protocol 0, length, unit id) in front of a PDU.
        ''' </summary>
        Friend Shared Function Frame(ByVal transactionId As Integer, ByVal unit As Byte, ByVal pdu As Byte()) As Byte()
            ' The frame is the 7 header bytes followed by the PDU.
            Dim bytes(6 + pdu.Length) As Byte
            ' The length word counts the unit byte plus the PDU, and the protocol word is always
            ' 0. A 5-byte read PDU gives length 6 and a 12-byte frame.
            ToBytes(New UShort() {CUShort(transactionId), 0US, CUShort(pdu.Length + 1)}).CopyTo(bytes, 0)
            bytes(6) = unit
            pdu.CopyTo(bytes, 7)
            Return bytes
        End Function

        Friend Shared Function ReadExactly(ByVal stream As System.IO.Stream, ByVal count As Integer) As Byte()
            Dim buffer(count - 1) As Byte
            Dim done As Integer = 0
            While done < count
                Dim n As Integer = stream.Read(buffer, done, count - done)
                If n = 0 Then Throw New System.IO.IOException("Short Modbus answer")
                done += n
            End While
            Return buffer
        End Function

    End Class

End Namespace
