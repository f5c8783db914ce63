Imports System.Reflection

''' <summary>
''' Builds the main window with ShowForm1 for a given amplifier version and checks it through its
''' public members. The tests cover the load log, file open and save with their limit corrections,
''' the Filter dialog round trip answered through UiDriver, and the slider log lines.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Clearing the default Form1 instance releases the form, so the next ShowForm1 starts again
    ''' from the definitions with a single load line in the log. The save test calls this mid-test
    ''' for that reason.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Global.BelteTix.My.MyProject.Forms.Form1 = Nothing
    End Sub

    Private Shared Function LastLog(ByVal form As Form1) As String
        Return form.LogMessageView1.at(form.LogMessageView1.count() - 1)
    End Function

    ''' <summary>
    ''' Clicks the slot's Filter item; the driver hands the open dialog to answer.
    ''' </summary>
    Private Shared Sub RunFilter(ByVal form As Form1, ByVal slot As String, ByVal answer As Action(Of FilterSetting))
        Using driver As New UiDriver(Sub(dialog) answer(CType(dialog, FilterSetting)))
            ' Single needs exactly one item with the slot's name, and Load adds one per
            ' SwitchingType except NON. PerformClick runs FilterMenuItem_Click, which blocks in
            ' ShowDialog, so each answer ends by clicking OK or Cancel.
            form.FilterToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Single(Function(item) item.Text = slot).PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub StartLoadsTheParameterDefinitionsAndLogsThem()
        Dim form As Form1 = ShowForm1("4.0.0.0")
        Assert.True(form.m_G3AmpVersionCheck)
        Assert.Equal(33, form.m_Parameters.GetDispListSize)
        Assert.Equal(1000L, SubValue(form.m_Parameters, 83, 0))
        Assert.Equal(1, form.LogMessageView1.count())
        Assert.EndsWith(Path.Combine("Data", "parameter_cont.xml") & " loaded, 33 parameters", form.LogMessageView1.at(0))
    End Sub

    <Fact>
    Public Sub OpenedFileIsReadAndCorrectedToTheLimits()
        Dim form As Form1 = ShowForm1("4.0.0.0")
        ' Main 83 is given 5000, above its limit, and main 84 is given 20, within it.
        ' ValidateAndModifyAll brings 83 down to 2000 and reports that one correction, while 84
        ' keeps 20.
        Dim fileName As String = ParamFile("user", "10.2", UserValue(83, 0, "5000"), UserValue(84, 0, "20"))
        Using driver As New UiDriver()
            form.OpenParameterFile(fileName)
            Assert.Equal(2000L, SubValue(form.m_Parameters, 83, 0))
            Assert.Equal(20L, SubValue(form.m_Parameters, 84, 0))
            Assert.EndsWith("Main_no:83 Sub_no:0 Value: 5000 -> 2000", driver.Messages.Single())
        End Using
        Assert.EndsWith(":: Parameter file read: " & fileName, LastLog(form))
    End Sub

    <Fact>
    Public Sub OpenedFileWithAWrongUseChangesNothing()
        Dim form As Form1 = ShowForm1("4.0.0.0")
        Using driver As New UiDriver()
            ' With use "controller" the file is refused with a single message and nothing is
            ' applied, so main 84 keeps 50 from the definitions.
            form.OpenParameterFile(ParamFile("controller", "10.2", UserValue(84, 0, "20")))
            Assert.Equal({"S-FLAG_AmplifierPramerterSet:'use' is different."}, driver.Messages)
        End Using
        Assert.Equal(50L, SubValue(form.m_Parameters, 84, 0))
    End Sub

    <Fact>
    Public Sub SavedFileOpensAgainWithTheSameValues()
        Dim form As Form1 = ShowForm1("4.0.0.0")
        Dim fileName As String = Path.Combine(NewFolder(), "saved.xml")
        ' 33 is set directly, not through the dialog. After Dispose and a fresh form back at the
        ' definitions, reopening the saved file restores 33 with no correction message.
        form.m_Parameters.SetSubParam(84, 0, 33, True)
        Using driver As New UiDriver()
            form.SaveParameterFile(fileName)
            Assert.Equal({"The parameter file was saved."}, driver.Messages)
        End Using
        Assert.EndsWith(":: Parameter file saved: " & fileName, LastLog(form))

        Dispose()
        form = ShowForm1("4.0.0.0")
        Using driver As New UiDriver()
            form.OpenParameterFile(fileName)
            Assert.Empty(driver.Messages)
        End Using
        Assert.Equal(33L, SubValue(form.m_Parameters, 84, 0))
    End Sub

    <Fact>
    Public Sub FilterOkStoresTheEditedValueClampedToItsLimit()
        Dim form As Form1 = ShowForm1("4.0.0.0")
        Dim shown As String = Nothing
        RunFilter(form, "POS_2ND", Sub(dialog)
                                       shown = dialog.TextBoxNotchFilterFrequency.Text
                                       dialog.TextBoxNotchFilterFrequency.Text = "9000"
                                       dialog.ButtonFilterSettingOK.PerformClick()
                                   End Sub)
        ' The box shows 83's stored value as FillFilterRows copied it in. The typed 9000 ends up
        ' stored as 2000, the limit, and at(1) is the line right after the load line.
        Assert.Equal("1000", shown)
        Assert.Equal(2000L, SubValue(form.m_Parameters, 83, 0))
        Assert.Equal(2L, SubValue(form.m_Parameters, 82, 0))
        Assert.Contains(":: Filter Main_no:83 Sub_no:0 Value: 2000", form.LogMessageView1.at(1))
    End Sub

    <Fact>
    Public Sub FilterOkStoresACheckedAutoSettingAsOne()
        Dim form As Form1 = ShowForm1("4.0.0.0")
        Dim stored As String = Nothing
        RunFilter(form, "TRQ_1ST", Sub(dialog)
                                       dialog.CheckBoxAutoSetting.Checked = True
                                       dialog.ButtonFilterSettingOK.PerformClick()
                                       ' Read after the OK click but still inside ShowDialog,
                                       ' before the dialog is disposed. A checked box is held as
                                       ' "1", which OK writes to main 160 sub 2.
                                       stored = dialog.GetFilterSettingParam(FilterSetting.ParamType.AUTOSETTING).Value
                                   End Sub)
        Assert.Equal("1", stored)
        Assert.Equal(1L, SubValue(form.m_Parameters, 160, 2))
    End Sub

    <Fact>
    Public Sub FilterCancelWritesNothing()
        Dim form As Form1 = ShowForm1("4.0.0.0")
        RunFilter(form, "POS_2ND", Sub(dialog)
                                       dialog.TextBoxNotchFilterFrequency.Text = "1500"
                                       dialog.ButtonFilterSettingCancel.PerformClick()
                                   End Sub)
        ' Cancel leaves main 83 at 1000 and adds no log line beyond the load line.
        Assert.Equal(1000L, SubValue(form.m_Parameters, 83, 0))
        Assert.Equal(1, form.LogMessageView1.count())
    End Sub

    <Fact>
    Public Sub FilterBoxesTakeDigitsOnlyAndClampOnEnterAndOnLeaving()
        Dim form As Form1 = ShowForm1("4.0.0.0")
        Dim results As New List(Of String)
        RunFilter(form, "POS_2ND", Sub(dialog)
                                       Dim box As TextBox = dialog.TextBoxNotchFilterFrequency
                                       ' 'a' is marked handled and so rejected, while '5' passes.
                                       ' Enter brings 9000 down to the upper limit 2000, and
                                       ' losing focus brings 3 up to the lower limit 10.
                                       For Each key As Char In "a5"
                                           Dim press As New KeyPressEventArgs(key)
                                           RaiseOn(box, "OnKeyPress", press)
                                           results.Add(CStr(press.Handled))
                                       Next
                                       box.Text = "9000"
                                       RaiseOn(box, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                       results.Add(box.Text)
                                       box.Text = "3"
                                       RaiseOn(box, "OnLostFocus", EventArgs.Empty)
                                       results.Add(box.Text)
                                       dialog.ButtonFilterSettingCancel.PerformClick()
                                   End Sub)
        Assert.Equal({"True", "False", "2000", "10"}, results)
    End Sub

    Private Shared Sub RaiseOn(ByVal target As Control, ByVal method As String, ByVal e As EventArgs)
        ' Invokes Control's protected On* method by reflection. This runs the same handlers a real
        ' key, focus or wheel event would, without showing or focusing the control.
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

    <Theory>
    <InlineData("3.0.0.0", False)>
    <InlineData("4.0.0.0", True)>
    Public Sub TorqueNotchFrequencyRangeFollowsTheAmplifierGeneration(ByVal version As String, ByVal g3 As Boolean)
        Dim form As Form1 = ShowForm1(version)
        Dim shown As Boolean() = Nothing
        RunFilter(form, "TRQ_2ND", Sub(dialog)
                                       shown = {dialog.LabelTorqueNotchFilterFrequencyRange.Visible, dialog.LabelTorqueNotchFilterFrequencyPastRange.Visible}
                                       dialog.ButtonFilterSettingCancel.PerformClick()
                                   End Sub)
        Assert.Equal({g3, Not g3}, shown)
    End Sub

    <Fact>
    Public Sub SliderMovesAreLoggedInBothModes()
        Dim form As Form1 = ShowForm1("4.0.0.0")
        ' Doubling: thumb 2 steps down from the right end (640 samples, a pixel each from thumb 1)
        ' to 512, then 256; then, with thumb 1 selected, a Right key moves both thumbs one pixel
        ' and keeps their gap.
        form.CheckBoxExponentOfTwo.Checked = True
        ' SelectThumb is set and Slider_KeyDown is called directly with no sender, instead of
        ' sending real keys to the control.
        form.MultiSliderControl1.SelectThumb = MultiSliderControl.THUMB2_ID
        form.MultiSliderControl1.Slider_KeyDown(Nothing, New KeyEventArgs(Keys.Left))
        form.MultiSliderControl1.Slider_KeyDown(Nothing, New KeyEventArgs(Keys.Left))
        Assert.EndsWith(":: Slider thumb1: 0 (0) thumb2: 256 (256)", LastLog(form))
        form.MultiSliderControl1.SelectThumb = MultiSliderControl.THUMB1_ID
        form.MultiSliderControl1.Slider_KeyDown(Nothing, New KeyEventArgs(Keys.Right))
        Assert.EndsWith(":: Slider thumb1: 1 (1) thumb2: 257 (257)", LastLog(form))

        form.CheckBoxExponentOfTwo.Checked = False
        ' With doubling off, Form1 passes the wheel event to excMouseWheel. One notch of 120 moves
        ' thumb 1's position to 6 while its real position stays 1, so the two numbers of a logged
        ' pair can differ.
        RaiseOn(form, "OnMouseWheel", New MouseEventArgs(MouseButtons.None, 0, 0, 0, 120))
        Assert.EndsWith(":: Slider thumb1: 6 (1) thumb2: 257 (257)", LastLog(form))
    End Sub

    <Fact>
    Public Sub LogLinesCarryDateAndTimeAndTheNewestIsSelected()
        Dim form As Form1 = ShowForm1("4.0.0.0")
        form.OpenParameterFile(ParamFile("user", "10.2"))
        Assert.Equal(2, form.LogMessageView1.count())
        For Each line As String In {form.LogMessageView1.at(0), LastLog(form)}
            ' Everything before " :: " must parse as a date and time no more than a minute old.
            Dim stamp As String = line.Substring(0, line.IndexOf(" :: "))
            Assert.InRange(Now - Date.Parse(stamp), TimeSpan.Zero, TimeSpan.FromMinutes(1))
        Next
        ' With two lines, index 1 is the newest, so appending a line selects it.
        Assert.Equal(1, form.LogMessageView1.ListBox_log.SelectedIndex)
    End Sub
End Class
