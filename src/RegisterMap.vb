Namespace DynaviewModbus

    ''' <summary>
    ''' The instrument's Modbus holding registers (0-based addresses), the one map that the
    ''' library and the stand-in share. A Single or an Integer takes two registers, high word
    ''' first; a text takes one register for two ASCII characters, first character in the high
    ''' byte, zero padded.
    ''' </summary>
    Public NotInheritable Class RegisterMap

        ' The state, read in one block from Status to Status + StateCount - 1.
        Public Const Status As Integer = 0              ' the flag bits below
        Public Const LengthAvg As Integer = 1           ' Single
        Public Const LengthAvgCount As Integer = 3      ' Integer
        Public Const TargetValue As Integer = 5         ' Single
        Public Const ImageCount As Integer = 7          ' Integer
        Public Const RollLength As Integer = 9          ' Single
        Public Const WebSpeed As Integer = 11           ' Single
        Public Const FolderName As Integer = 13         ' NameChars
        Public Const FolderDescription As Integer = 18  ' DescriptionChars
        Public Const JobName As Integer = 38            ' NameChars
        Public Const RollName As Integer = 43           ' NameChars
        Public Const RecipeName As Integer = 48         ' NameChars
        Public Const RecipeDescription As Integer = 53  ' DescriptionChars
        Public Const ImageLengthUnits As Integer = 73   ' UnitChars
        Public Const SpeedUnits As Integer = 81         ' UnitChars
        Public Const RollLengthUnits As Integer = 89    ' UnitChars
        Public Const RollStartTime As Integer = 97      ' TimeChars
        Public Const StateCount As Integer = 107

        ' Text lengths in characters.
        Public Const NameChars As Integer = 10
        Public Const DescriptionChars As Integer = 40
        Public Const UnitChars As Integer = 16
        Public Const TimeChars As Integer = 20

        ' Bits of the Status register.
        Public Const SaveDataBit As Integer = &H1
        Public Const PauseDataBit As Integer = &H2
        Public Const HeartbeatBit As Integer = &H4
        Public Const EchoBit As Integer = &H8
        Public Const LimitAlarmPresentBit As Integer = &H10
        Public Const WarningAlarmPresentBit As Integer = &H20
        Public Const ProcessSteadyBit As Integer = &H40
        Public Const RecipeLoadErrBit As Integer = &H80
        Public Const ModbusRWBit As Integer = &H100
        Public Const LimitAlarmActiveBit As Integer = &H200
        Public Const WarningAlarmActiveBit As Integer = &H400

        ' Written by the panel: Echo and RemoteEna take 1 or 0, copied by the instrument into the
        ' Echo and ModbusRW bits; Command takes one of the command codes below.
        Public Const Echo As Integer = 200
        Public Const RemoteEna As Integer = 201
        Public Const Command As Integer = 202
        Public Const NewRollCommand As UShort = 1
        Public Const AckAlarmCommand As UShort = 2
        Public Const LoadRecipeCommand As UShort = 3

        ' The recipe buffer, read and written in one block from RecipeFlags to RecipeFlags +
        ' RecipeCount - 1. The numbers with a decimal place are Singles, the others Integers.
        Public Const RecipeFlags As Integer = 300       ' the recipe flag bits below
        Public Const RecipeLengthUnits As Integer = 301 ' index 0 to 5 of LengthUnitNames
        Public Const RecipeSpeedUnits As Integer = 302  ' index 0 to 6 of SpeedUnitNames
        Public Const RecipeBufferName As Integer = 303  ' NameChars
        Public Const RecipeBufferDescription As Integer = 308 ' DescriptionChars
        Public Const WheelFactor As Integer = 328
        Public Const PWMspan As Integer = 330
        Public Const RecipeTargetValue As Integer = 332
        Public Const ChartWidth As Integer = 334
        Public Const IgnoreFootage As Integer = 336
        Public Const HighLimitAlarm As Integer = 338
        Public Const HighWarningAlarm As Integer = 340
        Public Const LowLimitAlarm As Integer = 342
        Public Const LowWarningAlarm As Integer = 344
        Public Const MinumumPrescaleValue As Integer = 346 ' Integer
        Public Const AvgNumber As Integer = 348         ' Integer
        Public Const ReportSamplingInterval As Integer = 350
        Public Const SamplesPerInterval As Integer = 352 ' Integer
        Public Const ChartCal As Integer = 354
        Public Const EyeGateOffset As Integer = 356
        Public Const EyeGateWidth As Integer = 358
        Public Const GatesPerSync As Integer = 360      ' Integer
        Public Const RecipeCount As Integer = 62

        ' Bits of the RecipeFlags register.
        Public Const FixedAvgBit As Integer = &H1
        Public Const WarningAlarmsBit As Integer = &H2
        Public Const LimitAlarmsBit As Integer = &H4
        Public Const EyeLightOnDarkBit As Integer = &H8
        Public Const TextReportsBit As Integer = &H10
        Public Const GraphicReportsBit As Integer = &H20
        Public Const RetainReportsBit As Integer = &H40
        Public Const ContinuiousReportsBit As Integer = &H80
        Public Const EyeGatingBit As Integer = &H100
        Public Const EyeAutoBit As Integer = &H200

        ' Registers 0 to Size - 1 exist.
        Public Const Size As Integer = 400
    End Class

End Namespace
