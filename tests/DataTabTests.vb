Public Class DataTabTests

    <Fact>
    Public Sub ShowsThePolledValuesFormattedWithNamesUnitsAndFlags()
        Using h As New FormHarness()
            h.ThenTick(Sub()
                           ' All registers are written inside one ThenTick, so the next poll reads
                           ' the whole set together. The status word sets three flags and leaves
                           ' the pause, alarm and RW bits clear.
                           h.StandIn.Write(RegisterMap.Status, {CUShort(RegisterMap.SaveDataBit Or RegisterMap.ProcessSteadyBit Or RegisterMap.RecipeLoadErrBit)})
                           h.StandIn.Write(RegisterMap.LengthAvg, FromSingle(12.3456))
                           h.StandIn.Write(RegisterMap.LengthAvgCount, FromInteger(8))
                           h.StandIn.Write(RegisterMap.TargetValue, FromSingle(12.5))
                           h.StandIn.Write(RegisterMap.ImageCount, FromInteger(4321))
                           h.StandIn.Write(RegisterMap.RollLength, FromSingle(1234.6))
                           h.StandIn.Write(RegisterMap.WebSpeed, FromSingle(150.26))
                           h.StandIn.Write(RegisterMap.FolderName, FromText("Folder1", RegisterMap.NameChars))
                           h.StandIn.Write(RegisterMap.FolderDescription, FromText("Spring labels", RegisterMap.DescriptionChars))
                           h.StandIn.Write(RegisterMap.JobName, FromText("Job7", RegisterMap.NameChars))
                           h.StandIn.Write(RegisterMap.RollName, FromText("Roll3", RegisterMap.NameChars))
                           h.StandIn.Write(RegisterMap.RecipeName, FromText("Rec1", RegisterMap.NameChars))
                           h.StandIn.Write(RegisterMap.RecipeDescription, FromText("Blue label", RegisterMap.DescriptionChars))
                           h.StandIn.Write(RegisterMap.ImageLengthUnits, FromText("inches", RegisterMap.UnitChars))
                           h.StandIn.Write(RegisterMap.SpeedUnits, FromText("feet/min", RegisterMap.UnitChars))
                           h.StandIn.Write(RegisterMap.RollLengthUnits, FromText("feet", RegisterMap.UnitChars))
                           h.StandIn.Write(RegisterMap.RollStartTime, FromText("2026-12-15 08:00:00", RegisterMap.TimeChars))
                       End Sub)
            Dim f = h.Form
            ' The expected text shows the formatting rules. 12.3456 becomes 12.346 and 12.5
            ' becomes 12.500, which is three decimals. 1234.6 rounds to 1235, and 150.26 rounds to
            ' 150.3. The image length units fill both the length and target unit boxes.
            Assert.Equal("12.346|8|12.500|4321|1235|150.3|Folder1|Spring labels|Job7|Roll3|Rec1|Blue label|inches|inches|feet/min|feet|2026-12-15 08:00:00",
                         h.OnUi(Function() String.Join("|", f.tbLength.Text, f.tbAvgOver.Text, f.tbTarget.Text, f.tbImageCount.Text, f.tbRollLength.Text, f.tbWebSpeed.Text,
                                                       f.tbFolderName.Text, f.tbFolderDesc.Text, f.tbJobName.Text, f.tbRollName.Text, f.tbRecipeName.Text, f.tbRecipeDesc.Text,
                                                       f.tbLenUnits.Text, f.tbTargetUnits.Text, f.tbWebSpdUnits.Text, f.tbRollLenUnits.Text, f.tbRollStartTime.Text)))
            ' Modbus RW stays unchecked because its bit was left clear in the status word written
            ' above.
            Assert.Equal("True|False|True|True|False",
                         h.OnUi(Function() String.Join("|", f.cbSavingData.Checked, f.cbDataPause.Checked, f.cbDataSteady.Checked, f.cbLoadRecipeErr.Checked, f.cbModbusEna.Checked)))
        End Using
    End Sub

    <Fact>
    Public Sub AlarmBoxPutsLimitOverWarningOverNoneAndAlarmActiveFollowsTheActiveFlags()
        Using h As New FormHarness()
            ' Each tuple holds a status word, the expected alarm text, the box colour and the
            ' Alarm Active state. A limit alarm shows ahead of a warning. In the last case an
            ' active bit alone still checks Alarm Active while the text reads None.
            For Each alarm In {(RegisterMap.LimitAlarmPresentBit Or RegisterMap.WarningAlarmPresentBit Or RegisterMap.WarningAlarmActiveBit, "Limit", Color.Pink, True),
                               (RegisterMap.WarningAlarmPresentBit, "Warning", Color.Yellow, False),
                               (RegisterMap.LimitAlarmActiveBit, "None", Color.LightGreen, True)}
                ' SetRegisters replaces the whole status word and waits one poll, so no bits from
                ' the previous case carry over.
                h.SetRegisters(RegisterMap.Status, {CUShort(alarm.Item1)})
                Assert.Equal((alarm.Item2, alarm.Item3, alarm.Item4), h.OnUi(Function() (h.Form.tbAlarm.Text, h.Form.tbAlarm.BackColor, h.Form.cbAlarmActive.Checked)))
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Each poll reads the echo bit that the one before it wrote, then writes the other value.
    ''' </summary>
    <Fact>
    Public Sub EchoBoxShowsTheBitThatSetEchoWroteOnThePollBefore()
        Using h As New FormHarness()
            Dim shown As New List(Of Boolean)
            For tick As Integer = 1 To 2
                ' An empty action just waits for one more poll.
                h.ThenTick(Sub()
                           End Sub)
                ' Both values are read in one UI call, so no poll can rewrite the register between
                ' them.
                Dim echo = h.OnUi(Function() (h.Form.cbEcho.Checked, h.StandIn.Read(RegisterMap.Echo, 1)(0) <> 0))
                ' The poll has already written the inverse of the value it displayed, so the box
                ' and the register disagree.
                Assert.NotEqual(echo.Item1, echo.Item2)
                shown.Add(echo.Item1)
            Next
            ' Two polls in a row display opposite values, for example True and then False.
            Assert.NotEqual(shown(0), shown(1))
        End Using
    End Sub

    <Fact>
    Public Sub NewRollZeroesRollLengthAndImageCountAndRestartsTheRoll()
        Using h As New FormHarness()
            ' Non-zero counts and a start time that does not parse as a date give New Roll
            ' something visible to reset.
            h.ThenTick(Sub()
                           h.StandIn.Write(RegisterMap.RollLength, FromSingle(250))
                           h.StandIn.Write(RegisterMap.ImageCount, FromInteger(40))
                           h.StandIn.Write(RegisterMap.RollStartTime, FromText("earlier", RegisterMap.TimeChars))
                       End Sub)
            Assert.Equal("250|40|earlier", h.OnUi(Function() String.Join("|", h.Form.tbRollLength.Text, h.Form.tbImageCount.Text, h.Form.tbRollStartTime.Text)))
            ' The click happens inside ThenTick, so the poll it waits for reads what the button
            ' wrote.
            h.ThenTick(Sub() h.Form.btnNewRoll.PerformClick())
            Assert.Equal("0|0", h.OnUi(Function() h.Form.tbRollLength.Text & "|" & h.Form.tbImageCount.Text))
            ' A new start time replaces "earlier", and unlike that text it parses as a date.
            Assert.True(Date.TryParse(h.OnUi(Function() h.Form.tbRollStartTime.Text), Nothing))
        End Using
    End Sub

    <Fact>
    Public Sub AckAlarmClearsAlarmActiveWhileTheAlarmStaysPresent()
        Using h As New FormHarness()
            ' Both active bits are set, so Alarm Active starts checked before the acknowledgement.
            h.SetRegisters(RegisterMap.Status, {CUShort(RegisterMap.LimitAlarmPresentBit Or RegisterMap.LimitAlarmActiveBit Or RegisterMap.WarningAlarmActiveBit)})
            Assert.True(h.OnUi(Function() h.Form.cbAlarmActive.Checked))
            h.ThenTick(Sub() h.Form.btnAckAlarm.PerformClick())
            ' The text stays Limit because the present bit is left alone; only the active state
            ' clears.
            Assert.Equal(("Limit", False), h.OnUi(Function() (h.Form.tbAlarm.Text, h.Form.cbAlarmActive.Checked)))
        End Using
    End Sub

    ''' <summary>
    ''' A click on the box (as the mouse makes it) reaches the instrument; the instrument's flag
    ''' wins at the next poll; the tooltip follows the box.
    ''' </summary>
    <Fact>
    Public Sub ModbusRWBoxSetsTheInstrumentsFlagWhichWinsAndTheTooltipFollows()
        Using h As New FormHarness()
            Dim box = h.Form.cbModbusEna
            ' The tooltip component is a private field of the form, so it is reached by reflection
            ' and asked for this box's tip.
            Dim tip = Function() CType(GetType(DynaviewModbusClient).GetField("toolTip1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(h.Form), ToolTip).GetToolTip(box)
            h.ThenTick(Sub()
                           h.Form.tcSelectTab.SelectedIndex = 1
                           ' CheckBox has no public PerformClick, so its protected OnClick is
                           ' invoked to toggle the box the way a mouse click would.
                           GetType(CheckBox).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
                       End Sub)
            Assert.Equal(RegisterMap.ModbusRWBit, h.StandIn.Read(RegisterMap.Status, 1)(0) And RegisterMap.ModbusRWBit)
            Assert.Equal((True, "Uncheck to enable all recipe management local on the Dynaview"), h.OnUi(Function() (box.Checked, tip())))
            ' Zeroing RemoteEna unchecks the box at the next poll even though the click set the RW
            ' bit, and the tooltip text switches with it.
            h.SetRegisters(RegisterMap.RemoteEna, {0US})
            Assert.Equal((False, "Check to enable all recipe management remotely"), h.OnUi(Function() (box.Checked, tip())))
        End Using
    End Sub

End Class
