''' <summary>
''' Checks Recipe-tab actions that take effect within a single UI call: the unit indices that Put
''' Recipe sends, the texts of the help messages, and Exit closing the form.
''' </summary>
Public Class PanelTests

    <Fact>
    Public Sub UnitBoxesShowTheIndexThatPutRecipeSends()
        Using h As New FormHarness()
            ' All steps run in one UI call, so the index boxes are read straight after the send.
            Dim shown = h.OnUi(Function()
                                   h.Form.tcSelectTab.SelectedIndex = 1
                                   h.Form.cbLenUnits.SelectedIndex = 4
                                   h.Form.cbSpeedUnits.SelectedIndex = 6
                                   h.Form.btnPutRecipe.PerformClick()
                                   Return h.Form.tbLenIdx.Text & "|" & h.Form.tbSpdIdx.Text
                               End Function)
            ' The two registers starting at RecipeLengthUnits hold the sent length index followed
            ' by the speed index.
            Dim sent = h.StandIn.Read(RegisterMap.RecipeLengthUnits, 2)
            Assert.Equal(sent(0) & "|" & sent(1), shown)
            Assert.Equal("4|6", shown)
        End Using
    End Sub

    <Fact>
    Public Sub HelpButtonsShowTheirTexts()
        Using h As New FormHarness()
            h.OnUi(Sub()
                       h.Form.tcSelectTab.SelectedIndex = 1
                       h.Form.btnSmoothHelp.PerformClick()
                       h.Form.btnReportHelp.PerformClick()
                   End Sub)
            ' The harness timer closes each message box and records its text in the order the
            ' boxes appeared.
            Assert.Equal(2, h.Messages.Count)
            Assert.StartsWith("Averaging:", h.Messages(0))
            Assert.StartsWith("By default Dynaview samples data for reports.", h.Messages(1))
        End Using
    End Sub

    <Fact>
    Public Sub ExitClosesTheForm()
        Using h As New FormHarness()
            h.OnUi(Sub() h.Form.btnClose.PerformClick())
            ' Closed waits up to ten seconds for the UI thread to end, which happens once
            ' Application.Run returns after the form closes.
            Assert.True(h.Closed())
            Assert.True(h.Form.IsDisposed)
        End Using
    End Sub

End Class
