Imports System.IO

''' <summary>
''' The main window. It loads the parameter definitions, opens and saves parameter files, edits the
''' filter slots in FilterSetting, and logs every step and every slider move in the log view.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' True when the amplifier supports the third generation. FilterSetting shows the torque notch
    ''' frequency range by it.
    ''' </summary>
    Public m_G3AmpVersionCheck As Boolean
    ''' <summary>
    ''' The amplifier's version. No amplifier link exists in this code, so Load takes it from the
    ''' first command-line argument unless it is already set.
    ''' </summary>
    Public m_AmpVersion As String
    Public m_Parameters As Parameters

    Private Const G3DriverSupportDriverVersion As String = "4.0.0.0"
    Private Const ParameterContFileName As String = "parameter_cont.xml"

    ''' <summary>
    ''' The amplifier version from which the third generation is supported.
    ''' </summary>
    Public Function GetG3DriverSupportDriverVersion() As String
        Return G3DriverSupportDriverVersion
    End Function

    ''' <summary>
    ''' True when the amplifier's version is at least ampVersion.
    ''' </summary>
    Public Function CheckSupportAmpVersion(ByVal ampVersion As String) As Boolean
        Return New Version(m_AmpVersion) >= New Version(ampVersion)
    End Function

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If m_AmpVersion Is Nothing Then
            m_AmpVersion = GetG3DriverSupportDriverVersion()
            If My.Application.CommandLineArgs.Count > 0 Then
                m_AmpVersion = My.Application.CommandLineArgs(0)
            End If
        End If
        m_G3AmpVersionCheck = CheckSupportAmpVersion(GetG3DriverSupportDriverVersion())

        ' One Filter item per slot, in slot order; the Tag carries the slot.
        For Each slot As FilterSetting.SwitchingType In [Enum].GetValues(GetType(FilterSetting.SwitchingType))
            If slot <> FilterSetting.SwitchingType.NON Then
                FilterToolStripMenuItem.DropDownItems.Add(slot.ToString(), Nothing, AddressOf FilterMenuItem_Click).Tag = slot
            End If
        Next

        MultiSliderControl1.InitSlider(8, 4, 640, New Size(660, 20), GraphControl1)

        Dim contFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data", ParameterContFileName)
        m_Parameters = New Parameters(contFile)
        LogMessageView1.appendLog("Amplifier version " & m_AmpVersion & ": " & contFile & " loaded, " & m_Parameters.GetDispListSize & " parameters")
    End Sub

    Private Sub OpenParameterFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenParameterFileToolStripMenuItem.Click
        Using dialog As New OpenFileDialog
            dialog.Filter = "XML (*.xml)|*.xml"
            If dialog.ShowDialog(Me) = DialogResult.OK Then
                OpenParameterFile(dialog.FileName)
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Reads a user parameter file onto the loaded definitions, then corrects what breaks the limits.
    ''' </summary>
    Public Sub OpenParameterFile(ByVal fileName As String)
        m_Parameters.read_param_xml(fileName)
        m_Parameters.ValidateAndModifyAll()
        LogMessageView1.appendLog("Parameter file read: " & fileName)
    End Sub

    Private Sub SaveParameterFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveParameterFileToolStripMenuItem.Click
        Using dialog As New SaveFileDialog
            dialog.Filter = "XML (*.xml)|*.xml"
            dialog.FileName = m_Parameters.DefaultParamformFileName(Now) & ".xml"
            If dialog.ShowDialog(Me) = DialogResult.OK Then
                SaveParameterFile(dialog.FileName)
            End If
        End Using
    End Sub

    Public Sub SaveParameterFile(ByVal fileName As String)
        If m_Parameters.save_param_xml(fileName) Then
            LogMessageView1.appendLog("Parameter file saved: " & fileName)
        End If
    End Sub

    ''' <summary>
    ''' Opens FilterSetting for the item's slot with the values and limits of the parameters, in the
    ''' slot's current mode. OK writes the changed rows back; Cancel writes nothing.
    ''' </summary>
    Private Sub FilterMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim slot As FilterSetting.SwitchingType = CType(sender, ToolStripItem).Tag
        Using dialog As New FilterSetting
            FillFilterRows(dialog.FilterSettingParamsTbl)
            FillFilterRows(dialog.FilterSwitchingParamTbl)
            dialog.SetFilterSettingViewType(slot, dialog.GetSwitchingParamValue(slot))
            If dialog.ShowDialog(Me) = DialogResult.OK Then
                WriteFilterRows(dialog.FilterSettingParamsTbl)
                WriteFilterRows(dialog.FilterSwitchingParamTbl)
            End If
        End Using
    End Sub

    Private Sub FillFilterRows(ByVal rows() As FilterSetting.FilterSettingParam)
        For i As Integer = 0 To rows.Length - 1
            If rows(i).MainNo <> 0 Then
                Dim info As Parameters.main_param_type = m_Parameters.GetParamInfo(rows(i).MainNo)
                With info.sub_param_array(info.sub_no_to_array_ind(rows(i).SubNo))
                    rows(i).Value = CStr(.value)
                    rows(i).min = .lower_limit
                    rows(i).max = .upper_limit
                    rows(i).def = .default_value
                End With
            End If
        Next
    End Sub

    Private Sub WriteFilterRows(ByVal rows() As FilterSetting.FilterSettingParam)
        Dim value As Int64
        Dim correction As Boolean
        For Each row As FilterSetting.FilterSettingParam In rows
            If row.change Then
                m_Parameters.Validate(row.MainNo, row.SubNo, row.Value, value, correction)
                m_Parameters.SetSubParam(row.MainNo, row.SubNo, value, True)
                m_Parameters.UpdateMainParamBySubParam(row.MainNo, row.SubNo)
                LogMessageView1.appendLog("Filter Main_no:" & row.MainNo & " Sub_no:" & row.SubNo & " Value: " & value)
            End If
        Next
    End Sub

    Private Sub CheckBoxExponentOfTwo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxExponentOfTwo.CheckedChanged
        MultiSliderControl1.ChangeMoveExponentOfTwo(CheckBoxExponentOfTwo.Checked)
    End Sub

    Private Sub Form1_MouseWheel(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseWheel
        MultiSliderControl1.excMouseWheel(e)
    End Sub

    Private Sub MultiSliderControl1_SliderValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MultiSliderControl1.SliderValueChanged
        With MultiSliderControl1
            LogMessageView1.appendLog("Slider thumb1: " & .GetThumbPos(MultiSliderControl.THUMB1_ID) & " (" & .GetThumbRealPos(MultiSliderControl.THUMB1_ID) & _
                                      ") thumb2: " & .GetThumbPos(MultiSliderControl.THUMB2_ID) & " (" & .GetThumbRealPos(MultiSliderControl.THUMB2_ID) & ")")
        End With
    End Sub
End Class
