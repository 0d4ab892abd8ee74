''' <summary>
''' A Windows Forms client that monitors and configures a Dynaview unit through one
''' DynaviewModbus.Dynaview connection. On Shown it repeats an address dialog until connect
''' succeeds, saves the address and port, starts Timer1, and runs one tick at once. Each tick reads
''' a State, paints the data tab through the State overload of loadFrontPanel, sends the echo bit
''' and then flips it. Recipes move on demand: getAndLoadRecipe copies the remote buffer into the
''' recipe tab, unloadFrontPanel gathers the tab into a Recipe for PutRecipe, and LoadRecipe makes
''' that buffer the active recipe. The new roll, alarm acknowledge and Modbus enable controls pass
''' straight through to dvm.
''' </summary>
Public Class DynaviewModbusClient
    ''' <summary>
    ''' Nothing until DynaviewModbusClient_Shown connects; Timer1 is only started after that, and
    ''' every handler uses this instance.
    ''' </summary>
    Dim dvm As DynaviewModbus.Dynaview
    ''' <summary>
    ''' Value sent by SetEcho on each tick, flipped after sending, so ticks send False, True, False
    ''' and so on; cbEcho shows the Echo bit read back in the status.
    ''' </summary>
    Dim echobit As Boolean = False

    ''' <summary>
    ''' Shows the raw index that becomes ImageLengthUnits in a Recipe; it also runs when code
    ''' changes SelectedIndex, as in Shown and loadFrontPanel(Recipe).
    ''' </summary>
    Private Sub cbLenUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbLenUnits.SelectedIndexChanged
        tbLenIdx.Text = cbLenUnits.SelectedIndex.ToString
    End Sub

    ''' <summary>
    ''' Same as the length units handler, for the index that becomes WebSpeedUnits.
    ''' </summary>
    Private Sub cbSpeedUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSpeedUnits.SelectedIndexChanged
        tbSpdIdx.Text = cbSpeedUnits.SelectedIndex.ToString
    End Sub

    ''' <summary>
    ''' The loop only exits once connect returns True, because a cancelled dialog or an exception
    ''' ends the application with End; so everything after the loop runs with a connected dvm.
    ''' </summary>
    Private Sub DynaviewModbusClient_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim addr As String = My.Settings.IPaddress
        Dim port As Integer = My.Settings.IPport



        ' One dialog instance serves every attempt and is disposed only after a connection is
        ' made.
        Dim ga As New getAddress
        While True

            ' Prefills the dialog with the last attempt, so a retry starts from what the user
            ' typed rather than from the saved settings.
            ga.tbAddress.Text = addr
            ga.nudPort.Value = port
            Try
                If ga.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    addr = ga.tbAddress.Text
                    ' NumericUpDown.Value is a Decimal, so it is converted for the Integer port.
                    port = Convert.ToInt32(ga.nudPort.Value)
                Else
                    Me.Close()
                    ga.Dispose()
                    End
                End If
            Catch ex As Exception
                Me.Close()
                End
            End Try

            ' Each attempt builds a fresh Dynaview; an instance that failed to connect is replaced
            ' here.
            dvm = New DynaviewModbus.Dynaview(addr, port)

            If dvm.connect = True Then
                Exit While
            Else
                MessageBox.Show("No Dynaview found at that address, try again")
            End If
        End While

        ' Only changed values are written back, and Save persists them for the next start.
        If addr <> My.Settings.IPaddress Then
            My.Settings.IPaddress = addr
        End If

        If port <> My.Settings.IPport Then
            My.Settings.IPport = port
        End If
        My.Settings.Save()
        ga.Dispose()
        ' The timer is started only after dvm exists, because every tick calls into it.
        Timer1.Start()
        ' Setting index 0 raises SelectedIndexChanged when the index changes, so tbLenIdx and
        ' tbSpdIdx show 0.
        cbLenUnits.SelectedIndex = 0
        cbSpeedUnits.SelectedIndex = 0
        tbRemoteIPAddr.Text = addr
        tbRemotePort.Text = port.ToString
        tbRemoteID.Text = "1"
        ' Calls the tick handler directly so the data tab is filled and the first echo sent
        ' without waiting one timer interval.
        Timer1_Tick(sender, e)
    End Sub
    ''' <summary>
    ''' Copies every Recipe field into the recipe tab, mirroring unloadFrontPanel field for field,
    ''' so a field added to one must be added to the other. Assigning a NumericUpDown.Value outside
    ''' its Minimum to Maximum range throws ArgumentOutOfRangeException, as does a units index at or
    ''' beyond the item count. It always returns 0.
    ''' </summary>
    Private Function loadFrontPanel(ByRef myRecipe As DynaviewModbus.Recipe) As Integer
        cbFixedAvg.Checked = myRecipe.FixedAvgEna
        cbWarnAlarmEna.Checked = myRecipe.WarningAlarmsEna
        cbLimitAlarmEna.Checked = myRecipe.LimitAlarmsEna
        cbEyeLightOnDark.Checked = myRecipe.EyeLightOnDarkEna
        cbTextRpt.Checked = myRecipe.TextReportsEna
        cbGraphicRpt.Checked = myRecipe.GraphicReportsEna
        cbKeepData.Checked = myRecipe.RetainReportsEna
        cbContReports.Checked = myRecipe.ContinuiousReportsEna
        cbEyeGating.Checked = myRecipe.EyeGatingEna
        cbAuto.Checked = myRecipe.EyeAutoEna

        tbRecipeName2.Text = myRecipe.RecipeName
        ' This raises cbLenUnits_SelectedIndexChanged when the index changes, updating tbLenIdx
        ' too.
        cbLenUnits.SelectedIndex = myRecipe.ImageLengthUnits
        cbSpeedUnits.SelectedIndex = myRecipe.WebSpeedUnits
        nudWheelFactor.Value = myRecipe.WheelFactor
        nudPWMspan.Value = myRecipe.PWMspan
        nudTargetValue.Value = myRecipe.TargetValue
        nudChartWidth.Value = myRecipe.ChartWidth
        nudIgnoreAfterRollChange.Value = myRecipe.IgnoreFootage
        nudLimitHigh.Value = myRecipe.HighLimitAlarm
        nudWarnHigh.Value = myRecipe.HighWarningAlarm
        nudLimitLow.Value = myRecipe.LowLimitAlarm
        nudWarnLow.Value = myRecipe.LowWarningAlarm
        nudMinPrescaleVal.Value = myRecipe.MinumumPrescaleValue
        nudAvgNum.Value = myRecipe.AvgNumber
        nudReportInterval.Value = myRecipe.ReportSamplingInterval
        nudHowMany.Value = myRecipe.SamplesPerInterval
        nudChartCal.Value = myRecipe.ChartCal
        nudEyeGateOffset.Value = myRecipe.EyeGateOffset
        nudEyeGateWidth.Value = myRecipe.EyeGateWidth
        nudGatesPerSync.Value = myRecipe.GatesPerSync

        tbRecipeDesc2.Text = myRecipe.RecipeDescription
        ' Forces an immediate repaint of the tab after the bulk update.
        RecipeTab.Refresh()
        Return 0
    End Function

    ''' <summary>
    ''' Builds a new Recipe from the recipe tab, using the function name as the result variable,
    ''' which is returned at End Function. It reads the same controls loadFrontPanel(Recipe) writes,
    ''' so a load followed by an unload yields the same values.
    ''' </summary>
    Private Function unloadFrontPanel() As DynaviewModbus.Recipe
        unloadFrontPanel = New DynaviewModbus.Recipe
        unloadFrontPanel.FixedAvgEna = cbFixedAvg.Checked
        unloadFrontPanel.WarningAlarmsEna = cbWarnAlarmEna.Checked
        unloadFrontPanel.LimitAlarmsEna = cbLimitAlarmEna.Checked
        unloadFrontPanel.EyeLightOnDarkEna = cbEyeLightOnDark.Checked
        unloadFrontPanel.TextReportsEna = cbTextRpt.Checked
        unloadFrontPanel.GraphicReportsEna = cbGraphicRpt.Checked
        unloadFrontPanel.RetainReportsEna = cbKeepData.Checked
        unloadFrontPanel.ContinuiousReportsEna = cbContReports.Checked
        unloadFrontPanel.EyeGatingEna = cbEyeGating.Checked
        unloadFrontPanel.EyeAutoEna = cbAuto.Checked

        unloadFrontPanel.RecipeName = tbRecipeName2.Text
        ' SelectedIndex is -1 when no item is selected, and that value is passed on unchanged.
        unloadFrontPanel.ImageLengthUnits = cbLenUnits.SelectedIndex
        unloadFrontPanel.WebSpeedUnits = cbSpeedUnits.SelectedIndex
        unloadFrontPanel.WheelFactor = nudWheelFactor.Value
        unloadFrontPanel.PWMspan = nudPWMspan.Value
        unloadFrontPanel.TargetValue = nudTargetValue.Value
        unloadFrontPanel.ChartWidth = nudChartWidth.Value
        unloadFrontPanel.IgnoreFootage = nudIgnoreAfterRollChange.Value
        unloadFrontPanel.HighLimitAlarm = nudLimitHigh.Value
        unloadFrontPanel.HighWarningAlarm = nudWarnHigh.Value
        unloadFrontPanel.LowLimitAlarm = nudLimitLow.Value
        unloadFrontPanel.LowWarningAlarm = nudWarnLow.Value
        unloadFrontPanel.MinumumPrescaleValue = nudMinPrescaleVal.Value
        unloadFrontPanel.AvgNumber = nudAvgNum.Value
        unloadFrontPanel.ReportSamplingInterval = nudReportInterval.Value
        unloadFrontPanel.SamplesPerInterval = nudHowMany.Value
        unloadFrontPanel.ChartCal = nudChartCal.Value
        unloadFrontPanel.EyeGateOffset = nudEyeGateOffset.Value
        unloadFrontPanel.EyeGateWidth = nudEyeGateWidth.Value
        unloadFrontPanel.GatesPerSync = nudGatesPerSync.Value

        unloadFrontPanel.RecipeDescription = tbRecipeDesc2.Text


    End Function


    ''' <summary>
    ''' The Timer1_Tick overload: the argument's type picks this version over the Recipe one. It
    ''' paints status flags, readings and names from one State snapshot onto the data tab and always
    ''' returns 0.
    ''' </summary>
    Private Function loadFrontPanel(ByRef myState As DynaviewModbus.State) As Integer
        cbSavingData.Checked = myState.status.SaveDataF
        cbDataPause.Checked = myState.status.PauseDataF
        cbHeartbeat.Checked = myState.status.Heartbeat
        cbEcho.Checked = myState.status.Echo
        ' Limit takes priority over warning: with both flags present the box reads Limit in pink;
        ' with neither it reads None in light green.
        If myState.status.LimitAlarmPresent Then
            tbAlarm.Text = "Limit"
            tbAlarm.BackColor = Color.Pink
        ElseIf myState.status.WarningAlarmPresent Then
            tbAlarm.Text = "Warning"
            tbAlarm.BackColor = Color.Yellow
        Else
            tbAlarm.Text = "None"
            tbAlarm.BackColor = Color.LightGreen
        End If
        cbDataSteady.Checked = myState.status.ProcessSteady
        ' The active flags are separate from the present flags used above; the box is checked if
        ' either limit or warning is active.
        cbAlarmActive.Checked = myState.LimitAlarmActive Or myState.WarningAlarmActive
        cbLoadRecipeErr.Checked = myState.status.ModbusRecipeLoadErr
        ' The device's ModbusRW bit drives this box on every tick. A Checked change from code
        ' raises CheckedChanged, which updates the tooltip, but not Click, so it does not send
        ' RemoteEna back to the device.
        If cbModbusEna.Checked <> myState.status.ModbusRW Then
            cbModbusEna.Checked = myState.status.ModbusRW
        End If
        ' F3 gives three decimals, so 12.3456 shows as 12.346; roll length uses F0 (1234.6 shows
        ' as 1235) and web speed F1.
        tbLength.Text = myState.LengthAvg.ToString("F3")
        tbAvgOver.Text = myState.LengthAvgCount.ToString
        tbTarget.Text = myState.TargetValue.ToString("F3")
        tbImageCount.Text = myState.ImageCount.ToString
        tbRollLength.Text = myState.RollLength.ToString("F0")
        tbWebSpeed.Text = myState.WebSpeed.ToString("F1")
        tbFolderName.Text = myState.FolderName
        tbFolderDesc.Text = myState.FolderDescription
        tbJobName.Text = myState.JobName
        tbRollName.Text = myState.RollName
        tbRecipeName.Text = myState.RecipeName
        tbRecipeDesc.Text = myState.RecipeDescription
        tbLenUnits.Text = myState.ImageLengthUnits
        ' The target uses the image length units, since it is compared with the image length.
        tbTargetUnits.Text = myState.ImageLengthUnits
        tbWebSpdUnits.Text = myState.SpeedUnits
        tbRollLenUnits.Text = myState.RollLengthUnits
        tbRollStartTime.Text = myState.RollStartTime
        DataTab.Refresh()
        Return 0
    End Function
    ''' <summary>
    ''' Runs once at the end of Shown and then on every timer interval; the state is read and
    ''' painted before the echo is sent.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim myState As DynaviewModbus.State

        myState = dvm.GetState

        loadFrontPanel(myState)
        ' Sends the current bit and then inverts it, so consecutive ticks alternate the value the
        ' device reports back as Echo.
        dvm.SetEcho(echobit)
        echobit = Not echobit
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads the remote recipe buffer and fills the recipe tab; called from the tab change and from
    ''' the Update button.
    ''' </summary>
    Private Sub getAndLoadRecipe()
        Dim myRecipe As DynaviewModbus.Recipe

        myRecipe = dvm.GetRecipe
        loadFrontPanel(myRecipe)
    End Sub
    Private Sub tcSelectTab_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcSelectTab.SelectedIndexChanged
        ' Tab index 1 is treated as the recipe tab; selecting it always reloads from the remote
        ' buffer, so edits not yet sent with Put Recipe are overwritten.
        If tcSelectTab.SelectedIndex = 1 Then
            getAndLoadRecipe()
        End If

    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        getAndLoadRecipe()
    End Sub

    Private Sub btnNewRoll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewRoll.Click
        ' Passes the request straight to the device; the next tick shows its effect.
        dvm.NewRoll()

    End Sub

    Private Sub btnAckAlarm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAckAlarm.Click
        ' Passes the acknowledge straight to the device; the alarm box updates on a later tick.
        dvm.AckAlarm()
    End Sub

    Private Sub cbModbusEna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbModbusEna.Click
        ' Click fires after the box has toggled, so Checked holds the state the user asked for.
        ' The next tick sets the box from ModbusRW, which keeps the new state or puts the old one
        ' back.
        dvm.RemoteEna(cbModbusEna.Checked)
    End Sub

    ''' <summary>
    ''' Writes the form into the remote buffer only; making it the active recipe is a separate step
    ''' through btnMakeActive.
    ''' </summary>
    Private Sub btnPutRecipe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPutRecipe.Click
        Dim myRecipe As DynaviewModbus.Recipe

        myRecipe = unloadFrontPanel()
        dvm.PutRecipe(myRecipe)
    End Sub

    Private Sub btnMakeActive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeActive.Click
        ' Asks the device to make the remote buffer active; per the cbLoadRecipeErr tooltip, a
        ' refusal shows up as ModbusRecipeLoadErr on a later tick.
        dvm.LoadRecipe()
    End Sub

    Private Sub DynaviewModbusClient_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Delays are in milliseconds: a tip stays 5 s, appears after 1 s, and moving between
        ' controls reshows after 0.5 s; ShowAlways shows tips even when the form is inactive.
        toolTip1.AutoPopDelay = 5000
        toolTip1.InitialDelay = 1000
        toolTip1.ReshowDelay = 500
        toolTip1.ShowAlways = True

        ' Set up the ToolTip text for the Object.
        toolTip1.SetToolTip(Me.btnAckAlarm, "Push to acknowledge an alarm")
        toolTip1.SetToolTip(Me.btnNewRoll, "Push to end the current roll, generate reports and start a new roll")
        toolTip1.SetToolTip(Me.tbLength, "Shows the current measured length")
        toolTip1.SetToolTip(Me.btnUpdate, "Refresh the display from the remote recipe buffer")
        toolTip1.SetToolTip(Me.btnPutRecipe, "Load the remote recipe buffer with this form")
        ' This starting text is replaced by cbModbusEna_CheckedChanged whenever the box state
        ' changes.
        toolTip1.SetToolTip(Me.cbModbusEna, "Check to enable all recipe management via Modbus")
        toolTip1.SetToolTip(Me.btnMakeActive, "Click to make the remote recipe buffer the active recipe")
        toolTip1.SetToolTip(Me.tbRecipeName2, "Short Recipe Name(10 characters max)")
        toolTip1.SetToolTip(Me.tbRecipeDesc2, "Long Recipe Description(39 characters max)")
        toolTip1.SetToolTip(Me.nudTargetValue, "Target image length value")
        toolTip1.SetToolTip(Me.nudWheelFactor, "Multiplier for image length. Use to compensate for wheel wear or slip")
        toolTip1.SetToolTip(Me.nudPWMspan, "Sets full scale for the 4-20ma output")
        toolTip1.SetToolTip(Me.nudChartWidth, "Sets full scale for the operator display")
        toolTip1.SetToolTip(Me.nudChartCal, "Not used")
        toolTip1.SetToolTip(Me.nudIgnoreAfterRollChange, "Ignore alarms for this length after a roll change")
        toolTip1.SetToolTip(Me.nudLimitHigh, "High limit alarm value")
        toolTip1.SetToolTip(Me.nudWarnHigh, "High warning alarm value")
        toolTip1.SetToolTip(Me.nudLimitLow, "Low limit alarm value")
        toolTip1.SetToolTip(Me.nudWarnLow, "Low warning alarm value")
        toolTip1.SetToolTip(Me.cbLimitAlarmEna, "High and low limit alarms are enabled if checked")
        toolTip1.SetToolTip(Me.cbWarnAlarmEna, "High and low warning alarms are enabled if checked")
        toolTip1.SetToolTip(Me.cbLenUnits, "Select the length units from the drop-down list")
        toolTip1.SetToolTip(Me.cbSpeedUnits, "Select the speed units from the drop-down list")
        toolTip1.SetToolTip(Me.lblMinPrescaleVal, "Average selection, see Help")
        toolTip1.SetToolTip(Me.cbFixedAvg, "If checked average over a multiple of prescale. If not checked average over at least prescale. See Help")
        toolTip1.SetToolTip(Me.nudMinPrescaleVal, "Number of images to average")
        toolTip1.SetToolTip(Me.nudAvgNum, "Sets the size of the boxcar smooth")
        toolTip1.SetToolTip(Me.cbLoadRecipeErr, "Could not make the remote buffer active if checked. Is ModbusRW set?")
    End Sub

    ''' <summary>
    ''' Keeps the tooltip describing what the next click will do; it runs for user clicks and for
    ''' changes made by loadFrontPanel(State).
    ''' </summary>
    Private Sub cbModbusEna_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbModbusEna.CheckedChanged
        If (cbModbusEna.Checked) Then
            toolTip1.SetToolTip(Me.cbModbusEna, "Uncheck to enable all recipe management local on the Dynaview")
        Else
            toolTip1.SetToolTip(Me.cbModbusEna, "Check to enable all recipe management remotely")
        End If
    End Sub

    Private Sub btnSmoothHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSmoothHelp.Click
        ' Static help text only; nothing here contacts the device or reads the form's values.
        MessageBox.Show("Averaging:" & vbCrLf & _
                        "The Dynaview picks up a length value from the encoder every 500ms. This value is length over the number of images that have passed the eye. In the default condition (Fixed Avg. unchecked and Min. Prescale Value 0) the Dynaview divides the overall length by the number of images to find the length of the image. The number of images averaged is shown on the screen as ""Now Averaging"". You can change this default behavior in two ways." & vbCrLf & _
                        "1) Force a minimum precision. Leave Fixed Avg. unchecked, put a value in Min. Prescale Value. This will force the Dynaview to always average over at least the number of images specified." & vbCrLf & _
                        "2) Force the Dynaview to always average over a multiple of some number of images. This is done typically to always measure over one revolution of a central impression press. Here check Fixed Avg. and put the number of plates in Min. Prescale Value." & vbCrLf & _
                        "Smoothing:" & vbCrLf & _
                        "Smoothing is done after the averaging discussed above. Dynaview can smooth using a boxcar average. You specify the length of the boxcar in ""Images to smooth"". A boxcar average is where you add up the last n samples, then divide by n. The boxcar always contains the last n samples as new samples are added and stale samples are removed", "Smoothing and Averaging")
    End Sub

    Private Sub btnReportHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReportHelp.Click
        ' Static help text only, explaining the report sample count, interval and continuous
        ' option on the recipe tab.
        MessageBox.Show("By default Dynaview samples data for reports. You specify how many samples to record and the interval in the boxes ""No. of Sample"" and ""Interval"". If you want the Dynaview to record every data point (one data point every 500ms or one data point every image, depending on which is slower) check ""Ena Continuious"".", "Reports")
    End Sub

End Class
