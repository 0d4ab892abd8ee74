Namespace DynaviewModbus

    ''' <summary>
    ''' What the instrument reports, as the Data tab shows it.
    ''' </summary>
    Public Class State
        ''' <summary>
        ''' Created with the State so GetState can set its flags directly.
        ''' </summary>
        Public status As New StatusFlags
        ''' <summary>
        ''' These come from the same Status register as status, but are held here at the top level.
        ''' </summary>
        Public LimitAlarmActive As Boolean
        Public WarningAlarmActive As Boolean
        Public LengthAvg As Single
        Public LengthAvgCount As Integer
        Public TargetValue As Single
        Public ImageCount As Integer
        Public RollLength As Single
        Public WebSpeed As Single
        ''' <summary>
        ''' Filled by ToText with trailing zeros and spaces removed, so an empty field reads as "".
        ''' </summary>
        Public FolderName As String
        Public FolderDescription As String
        Public JobName As String
        Public RollName As String
        Public RecipeName As String
        Public RecipeDescription As String
        Public ImageLengthUnits As String
        Public SpeedUnits As String
        Public RollLengthUnits As String
        Public RollStartTime As String
    End Class

    ''' <summary>
    ''' The flags of the Status register that the Data tab shows.
    ''' </summary>
    Public Class StatusFlags
        ''' <summary>
        ''' Each field is one bit of the Status register, set by GetState from the matching mask in
        ''' RegisterMap.
        ''' </summary>
        Public SaveDataF As Boolean
        Public PauseDataF As Boolean
        Public Heartbeat As Boolean
        Public Echo As Boolean
        Public LimitAlarmPresent As Boolean
        Public WarningAlarmPresent As Boolean
        Public ProcessSteady As Boolean
        Public ModbusRecipeLoadErr As Boolean
        Public ModbusRW As Boolean
    End Class

End Namespace
