''' <summary>
''' Checks that recipe values survive a round trip through the instrument, that the Recipe tab loads
''' the buffer, and that Make Active depends on the remote-enable flag. RecipeControls gathers the
''' input controls, Fill gives each one a value derived from a seed, and Shown turns the current
''' values into one comparable string. Writing with one seed, overwriting with another and then
''' reading back tells a real reload apart from values that were simply left in place.
''' </summary>
Public Class RecipeTabTests

    ''' <summary>
    ''' The recipe's own controls on the Recipe tab: its flags, texts, unit boxes and numbers.
    ''' </summary>
    Private Shared Function RecipeControls(ByVal f As DynaviewModbusClient) As List(Of Control)
        Dim found As New List(Of Control)
        ' The walk recurses only into non-input controls, so the inner parts of a NumericUpDown or
        ' ComboBox are never collected.
        Dim walk As Action(Of Control) = Sub(parent)
                                             For Each c As Control In parent.Controls
                                                 If TypeOf c Is NumericUpDown OrElse TypeOf c Is ComboBox OrElse TypeOf c Is CheckBox OrElse TypeOf c Is TextBox Then
                                                     found.Add(c)
                                                 Else
                                                     walk(c)
                                                 End If
                                             Next
                                         End Sub
        walk(f.RecipeTab)
        ' These two boxes show instrument status rather than recipe fields, so Fill and Shown
        ' leave them out.
        found.Remove(f.cbModbusEna)
        found.Remove(f.cbLoadRecipeErr)
        Return found
    End Function

    Private Shared Function Shown(ByVal f As DynaviewModbusClient) As String
        ' A combo box contributes its index rather than its text, matching the unit indices the
        ' instrument stores.
        Return String.Join("|", RecipeControls(f).Select(Function(c) If(TypeOf c Is NumericUpDown, CType(c, NumericUpDown).Value.ToString,
                                                                     If(TypeOf c Is ComboBox, CType(c, ComboBox).SelectedIndex.ToString,
                                                                     If(TypeOf c Is CheckBox, CType(c, CheckBox).Checked.ToString, c.Text)))))
    End Function

    ''' <summary>
    ''' Gives every recipe control its own value: numbers with their decimal place, the last unit
    ''' of each list, texts of the longest length the boxes allow, flags alternating.
    ''' </summary>
    Private Shared Sub Fill(ByVal f As DynaviewModbusClient, ByVal seed As Integer)
        Dim i As Integer = seed
        For Each c In RecipeControls(f)
            i += 1
            If TypeOf c Is NumericUpDown Then
                Dim box = CType(c, NumericUpDown)
                ' With i = 1 a one-decimal box gets 5.3 and a whole-number box gets 5; at i = 20
                ' the Mod brings 100.3 down to 0.3.
                box.Value = (i * 5 + If(box.DecimalPlaces = 1, 0.3D, 0D)) Mod 100
            ElseIf TypeOf c Is ComboBox Then
                ' Seed 0 picks the last item and seed 1 wraps to index 0, so the two passes
                ' differ.
                CType(c, ComboBox).SelectedIndex = (CType(c, ComboBox).Items.Count - 1 + seed) Mod CType(c, ComboBox).Items.Count
            ElseIf TypeOf c Is CheckBox Then
                ' The seed shifts i by one, so each flag flips between seed 0 and seed 1.
                CType(c, CheckBox).Checked = (i Mod 2 = 0)
            ElseIf CType(c, TextBox).MaxLength < 100 Then
                c.Text = (seed & " recipe text filling the box").PadRight(100, "x"c).Substring(0, CType(c, TextBox).MaxLength)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Twice, so that every flag goes through both as set and as clear.
    ''' </summary>
    <Fact>
    Public Sub PutRecipeThenUpdateBringsBackEveryField()
        Using h As New FormHarness()
            Dim f = h.Form
            For pass As Integer = 0 To 1
                Dim seed As Integer = pass
                Dim other As Integer = 1 - pass
                Dim put = h.OnUi(Function()
                                     f.tcSelectTab.SelectedIndex = 1
                                     Fill(f, seed)
                                     f.btnPutRecipe.PerformClick()
                                     Return Shown(f)
                                 End Function)
                ' At least one one-decimal value must have been put, so the fractional part is
                ' exercised.
                Assert.Contains(".3|", put)
                Dim back = h.OnUi(Function()
                                      Fill(f, other)
                                      Dim changed = Shown(f)
                                      f.btnUpdate.PerformClick()
                                      Return (changed, Shown(f))
                                  End Function)
                ' The second fill has to change the display; otherwise Update restoring it would
                ' prove nothing.
                Assert.NotEqual(put, back.Item1)
                ' Update reads the recipe back from the instrument, and the result must match what
                ' was put.
                Assert.Equal(put, back.Item2)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub SwitchingToTheRecipeTabLoadsTheBuffer()
        Using h As New FormHarness()
            ' The buffer is written before the tab is selected, without waiting for a poll.
            h.StandIn.Write(RegisterMap.RecipeBufferName, FromText("Buffered", RegisterMap.NameChars))
            h.StandIn.Write(RegisterMap.RecipeLengthUnits, {2US})
            h.StandIn.Write(RegisterMap.EyeGateWidth, FromSingle(7.5))
            Dim shown = h.OnUi(Function()
                                   ' Selecting the tab loads the buffer within the same UI call,
                                   ' so the values are already present on return.
                                   h.Form.tcSelectTab.SelectedIndex = 1
                                   Return String.Join("|", h.Form.tbRecipeName2.Text, h.Form.cbLenUnits.SelectedIndex, h.Form.tbLenIdx.Text, h.Form.nudEyeGateWidth.Value)
                               End Function)
            Assert.Equal("Buffered|2|2|7.5", shown)
        End Using
    End Sub

    ''' <summary>
    ''' With Modbus RW off, Make Active checks Load Recipe Err and the Data tab keeps the old
    ''' recipe; with it on, the Data tab shows the recipe and Load Recipe Err clears.
    ''' </summary>
    <Fact>
    Public Sub MakeActiveNeedsModbusRWThenShowsTheRecipeOnTheDataTab()
        Using h As New FormHarness()
            Dim f = h.Form
            ' Reads the load-error flag and the Data tab's recipe fields together for comparison.
            Dim active = Function() String.Join("|", f.cbLoadRecipeErr.Checked, f.tbRecipeName.Text, f.tbRecipeDesc.Text, f.tbTarget.Text, f.tbLenUnits.Text, f.tbWebSpdUnits.Text)
            h.ThenTick(Sub()
                           h.StandIn.Write(RegisterMap.RecipeName, FromText("Old", RegisterMap.NameChars))
                           f.tcSelectTab.SelectedIndex = 1
                           f.tbRecipeName2.Text = "New"
                           f.tbRecipeDesc2.Text = "Blue label, 12 up"
                           f.nudTargetValue.Value = 12.3D
                           f.cbLenUnits.SelectedIndex = 4
                           f.cbSpeedUnits.SelectedIndex = 3
                           f.btnPutRecipe.PerformClick()
                           f.btnMakeActive.PerformClick()
                       End Sub)
            ' RemoteEna is still clear, so the error flag is set and the Data tab keeps Old with
            ' an empty description, 0.000 target and no units.
            Assert.Equal("True|Old||0.000||", h.OnUi(active))
            h.ThenTick(Sub()
                           ' Setting RemoteEna first lets the second Make Active take effect.
                           h.StandIn.Write(RegisterMap.RemoteEna, {1US})
                           f.btnMakeActive.PerformClick()
                       End Sub)
            ' Target 12.3 shows as 12.300, length index 4 as millimeters and speed index 3 as
            ' centimeters/sec.
            Assert.Equal("False|New|Blue label, 12 up|12.300|millimeters|centimeters/sec", h.OnUi(active))
        End Using
    End Sub

End Class
