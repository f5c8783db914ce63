''' <summary>
''' Drives one FilterSetting per test without showing it, through its public tables and get and set
''' methods. The tests cover the per-slot switching values that SetFilterSettingViewType stores, the
''' wave monitor values kept per slot and per registered text box, and the disable flag. They also
''' cover the placeholder returned for an item the current mode lacks, and which row supplies a
''' shared number's range. xUnit builds a new instance of the class for each test, so every test
''' starts from a fresh dialog that Dispose releases afterwards.
''' </summary>
Public Class FilterSettingTests
    Implements IDisposable

    Private ReadOnly m_Dialog As New FilterSetting()

    Public Sub Dispose() Implements IDisposable.Dispose
        m_Dialog.Dispose()
        ' Clears the default Form1 instance so a form created while a test ran does not carry into
        ' the next test.
        Global.BelteTix.My.MyProject.Forms.Form1 = Nothing
    End Sub

    <Fact>
    Public Sub SingleFilterSlotsStoreOneAndReadTheirModeBack()
        Dim stored As UShort
        For Each slotMode As Integer() In {New Integer() {FilterSetting.SwitchingType.POS_4TH, FilterSetting.SettingMode.COMMANDSMOOTHING2},
                                           New Integer() {FilterSetting.SwitchingType.TRQ_1ST, FilterSetting.SettingMode.LOWPASS},
                                           New Integer() {FilterSetting.SwitchingType.TRQ_2ND, FilterSetting.SettingMode.TORQUENOTCH},
                                           New Integer() {FilterSetting.SwitchingType.TRQ_3RD, FilterSetting.SettingMode.TORQUENOTCH}}
            m_Dialog.SetFilterSettingViewType(slotMode(0), slotMode(1))
            ' The four-argument overload hands its result back through the last ByRef argument.
            ' For these single-filter slots that stored value must be 1, while the one-argument
            ' overload gives back the mode itself.
            m_Dialog.GetSwitchingParamValue(slotMode(0), 0, 0, stored)
            Assert.Equal(1US, stored)
            Assert.Equal(CUShort(slotMode(1)), m_Dialog.GetSwitchingParamValue(slotMode(0)))
        Next
        ' POS_1ST is checked only through the one-argument read, which must give 3 after
        ' GAMMANOTCH.
        m_Dialog.SetFilterSettingViewType(FilterSetting.SwitchingType.POS_1ST, FilterSetting.SettingMode.GAMMANOTCH)
        Assert.Equal(3US, m_Dialog.GetSwitchingParamValue(FilterSetting.SwitchingType.POS_1ST))
    End Sub

    <Fact>
    Public Sub WaveMonitorSwitchingValuesArePerSlot()
        For slot As Integer = FilterSetting.SwitchingType.POS_1ST To FilterSetting.SwitchingType.TRQ_3RD
            m_Dialog.SetWaveMonitorSwitchingValue(slot, CUShort(slot * 10))
        Next
        ' NON is not a slot: storing 5 for it must not disturb any slot, and it reads back 0.
        m_Dialog.SetWaveMonitorSwitchingValue(FilterSetting.SwitchingType.NON, 5)
        For slot As Integer = FilterSetting.SwitchingType.POS_1ST To FilterSetting.SwitchingType.TRQ_3RD
            Assert.Equal(CUShort(slot * 10), m_Dialog.GetWaveMonitorSwitchingValue(slot))
        Next
        Assert.Equal(0US, m_Dialog.GetWaveMonitorSwitchingValue(FilterSetting.SwitchingType.NON))
    End Sub

    <Fact>
    Public Sub WaveMonitorSettingsAreKeptPerTextBox()
        Dim boxes As TextBox() = Enumerable.Range(0, 18).Select(Function(i) New TextBox()).ToArray()
        For no As Integer = 0 To 17
            m_Dialog.InitializeWaveMonitorSettingParamTbl(no, boxes(no))
        Next
        Dim param As New FilterSetting.FilterSettingParam With {.MainNo = 74, .Value = "77"}
        m_Dialog.SetWaveMonitorSettingParam(boxes(5), param)
        Assert.Equal("77", m_Dialog.GetWaveMonitorSettingParam(boxes(5)).Value)
        ' A registered box never given a parameter and a box never registered both yield a row
        ' whose Value is Nothing.
        Assert.Null(m_Dialog.GetWaveMonitorSettingParam(boxes(6)).Value)
        Assert.Null(m_Dialog.GetWaveMonitorSettingParam(New TextBox()).Value)
    End Sub

    <Fact>
    Public Sub SettingParamDisableIsTheSlotsFirstRow()
        Dim rows As FilterSetting.FilterSettingParam() = m_Dialog.FilterSettingParamsTbl
        rows(1).disable = True
        Assert.False(m_Dialog.GetSettingParamDisable(FilterSetting.SwitchingType.POS_1ST))
        ' Only the slot's first row counts: disabling row 1 alone leaves POS_1ST enabled, and NON
        ' reports False whatever the rows hold.
        rows(0).disable = True
        Assert.True(m_Dialog.GetSettingParamDisable(FilterSetting.SwitchingType.POS_1ST))
        Assert.False(m_Dialog.GetSettingParamDisable(FilterSetting.SwitchingType.NON))
    End Sub

    <Fact>
    Public Sub SettingParamOfAnItemTheModeLacksIsAPlaceholder()
        m_Dialog.SetFilterSettingViewType(FilterSetting.SwitchingType.POS_1ST, FilterSetting.SettingMode.COMMANDSMOOTHING)
        Dim missing As FilterSetting.FilterSettingParam = m_Dialog.GetFilterSettingParam(FilterSetting.ParamType.FREQUENCY)
        Assert.Equal({"-", "-", "[-]"}, {missing.Value, missing.typeName, missing.unitName})
        Dim order As FilterSetting.FilterSettingParam = m_Dialog.GetFilterSettingParam(FilterSetting.ParamType.MOVINGAVERAGEORDER)
        Assert.Equal(80US, order.MainNo)
        Assert.Equal("Moving average order", order.typeName)
    End Sub

    <Fact>
    Public Sub RangeOfASharedNumberComesFromTheNotchRow()
        Dim rows As FilterSetting.FilterSettingParam() = m_Dialog.FilterSettingParamsTbl
        For i As Integer = 0 To rows.Length - 1
            If rows(i).MainNo = 74 Then
                ' Every row numbered 74 gets a max, 2000 on the NOTCH row and 5 elsewhere, so
                ' reading 2000 under GAMMANOTCH shows the frequency range comes from the NOTCH
                ' row.
                rows(i).max = If(rows(i).mode = FilterSetting.SettingMode.NOTCH, 2000US, 5US)
            End If
        Next
        m_Dialog.SetFilterSettingViewType(FilterSetting.SwitchingType.POS_1ST, FilterSetting.SettingMode.GAMMANOTCH)
        Dim max, min, def As UShort
        m_Dialog.GetFilterSettingRange(FilterSetting.ParamType.FREQUENCY, max, min, def)
        Assert.Equal(2000US, max)
    End Sub
End Class
