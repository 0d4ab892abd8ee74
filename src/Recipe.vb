Namespace DynaviewModbus

    ''' <summary>
    ''' The instrument's recipe buffer, as the Recipe tab shows it.
    ''' </summary>
    Public Class Recipe
        ''' <summary>
        ''' PutRecipe packs these ten flags into the single RecipeFlags register by their masks, and
        ''' GetRecipe unpacks them.
        ''' </summary>
        Public FixedAvgEna As Boolean
        Public WarningAlarmsEna As Boolean
        Public LimitAlarmsEna As Boolean
        Public EyeLightOnDarkEna As Boolean
        Public TextReportsEna As Boolean
        Public GraphicReportsEna As Boolean
        Public RetainReportsEna As Boolean
        Public ContinuiousReportsEna As Boolean
        Public EyeGatingEna As Boolean
        Public EyeAutoEna As Boolean
        ''' <summary>
        ''' These start as empty strings because PutRecipe passes them to FromText, which reads
        ''' their Length, so a Nothing name would fail there. Longer text is cut to the field size.
        ''' </summary>
        Public RecipeName As String = ""
        Public RecipeDescription As String = ""
        Public ImageLengthUnits As Integer
        Public WebSpeedUnits As Integer
        ''' <summary>
        ''' Each Single here travels as its 32-bit pattern in two registers, high word first.
        ''' </summary>
        Public WheelFactor As Single
        Public PWMspan As Single
        Public TargetValue As Single
        Public ChartWidth As Single
        Public IgnoreFootage As Single
        Public HighLimitAlarm As Single
        Public HighWarningAlarm As Single
        Public LowLimitAlarm As Single
        Public LowWarningAlarm As Single
        ''' <summary>
        ''' The Integers also take two registers each, so any 32-bit value round-trips, including
        ''' negatives.
        ''' </summary>
        Public MinumumPrescaleValue As Integer
        Public AvgNumber As Integer
        Public ReportSamplingInterval As Single
        Public SamplesPerInterval As Integer
        Public ChartCal As Single
        Public EyeGateOffset As Single
        Public EyeGateWidth As Single
        Public GatesPerSync As Integer
    End Class

End Namespace
