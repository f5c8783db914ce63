' Loads I/O port descriptions from a versioned control XML file and, optionally, a set of preset
' XML files, then answers lookups over them. The constructor fills m_IOValueInfo through
' ReadIOValueCont and then builds one IoPreset per preset file into m_IoPresetArray. The name,
' content and logic lookups scan the port array, and the preset lookups scan the preset array;
' each returns its first match or a fixed fallback. A user preset can be saved through
' SaveUserPresetValue and loaded with GetUserPresetValue, which appends it behind the file
' presets.
Option Explicit On

Imports System.Xml
Imports System.Globalization
Imports System.IO

Public Class IoValue

    Public Const Direction_Input As String = "INPUT"
    Public Const Direction_Output As String = "OUTPUT"

    ''' <summary>
    ''' One port entry per IOValue node. item1 to item4 hold the text chosen for the current UI
    ''' language; GetIoName and GetIoContent read item1 and item3 normally and item2 and item4 in
    ''' jog mode.
    ''' </summary>
    Structure IOValueInfoType
        Public port_no As UInt16
        Public name As String
        Public direction As String  ' Direction_Input / Direction_Output
        Public logic_change As Boolean  ' "logic_change"属性ｶﾗ読み込み
        Public item1 As String
        Public item2 As String
        Public item3 As String
        Public item4 As String
    End Structure

    ''' <summary>
    ''' Port entries in file order. The lookups scan it from the start, so when port and direction
    ''' pairs repeat, the earliest entry wins.
    ''' </summary>
    Dim m_IOValueInfo() As IOValueInfoType

    ''' <summary>
    ''' Starts as an empty array, so the preset lookups simply find nothing when no preset file was
    ''' loaded.
    ''' </summary>
    Dim m_IoPresetArray() As IoPreset = {}

    Private Const m_ContFileVer As String = "1.0"
    ''' <summary>
    ''' Count of entries read into m_IOValueInfo; it is reset to zero at the start of each read.
    ''' </summary>
    Dim m_ListSize As UInt32 = 0

    ''' <summary>
    ''' Maps a port number to its index in m_IOValueInfo. A repeated number overwrites its entry, so
    ''' the map keeps the last index while the scanning lookups find the first.
    ''' </summary>
    Dim m_ValueNo_To_ArrayInd As New SortedList(Of UInt16, UInt16)


    ''' <summary>
    ''' The control file is read first, then every IOValue_Preset*.xml under the folder, subfolders
    ''' included. The file order decides which preset wins in the first-match lookups below. With no
    ''' matching file the preset array stays empty.
    ''' </summary>
    Public Sub New(ByVal ContFileName As String, ByVal PrisetFileFolder As String)
        ' Port data loads first, so a bad control file throws here before any preset file is
        ' opened.
        ReadIOValueCont(ContFileName)

        Dim fileList() As String
        fileList = System.IO.Directory.GetFiles(PrisetFileFolder, "IOValue_Preset*.xml", SearchOption.AllDirectories)

        Dim i As Integer = 0
        For Each presetFile As String In fileList
            ' The array grows by one slot per file, so after the loop its length equals the number
            ' of preset files found.
            ReDim Preserve m_IoPresetArray(i)
            m_IoPresetArray(i) = New IoPreset(presetFile)
            i = i + 1
        Next
        ' No user preset is held until SaveUserPresetValue stores one.
        m_IoUserPreset = Nothing
    End Sub
    ''' <summary>
    ''' Only port data is loaded here and the preset array stays empty, so the preset lookups
    ''' belong to instances built with a folder.
    ''' </summary>
    Public Sub New(ByVal ContFileName As String)
        ReadIOValueCont(ContFileName)
        Return
    End Sub

    ''' <summary>
    ''' Parses the control file into m_IOValueInfo. The root must carry class_version equal to
    ''' m_ContFileVer and must contain at least one IOValue element, searched at any depth;
    ''' otherwise an exception is thrown. Failures from XmlDocument.Load propagate unchanged. A
    ''' missing no, name or direction attribute leaves SelectNodes(...)(0) as Nothing, so reading
    ''' its InnerText throws.
    ''' </summary>
    Private Sub ReadIOValueCont(ByVal ContFileName As String)

        Dim xmlDocument As New XmlDocument
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        ' Elements are matched against the parent culture's name, so a UI culture such as ja-JP
        ' selects elements with lang "ja".
        Dim cultname As String = CultureInfo.CurrentUICulture.Parent.Name
        Dim ItemlessData_str As String

        Dim lang_code As String

        '=============================================================================
        ' Initialize
        '-----------------------------------------------------------------------------
        Dim work_UInt16 As UInt16
        Dim nodeItem As XmlNodeList
        Dim workword As String

        m_ListSize = 0
        xmlDocument.Load(ContFileName)

        Dim rootelement As XmlElement = xmlDocument.DocumentElement

        ' The version check runs before any IOValue node is read, so a mismatched file leaves
        ' m_IOValueInfo untouched.
        workword = rootelement.SelectNodes("@class_version")(0).InnerText
        If workword <> m_ContFileVer Then
            Throw New System.Exception("HPSDriverIOValueSet:'class_version' is different.")
        End If
        If (rootelement.HasChildNodes = True) Then
            Dim nodeList As XmlNodeList = rootelement.GetElementsByTagName("IOValue")

            If (nodeList.Count = 0) Then
                Throw New Exception("IOValue_Cont File doesn't have 'IOValue'node.")
            End If

            For i = 0 To nodeList.Count - 1
                Dim xmlNode As XmlNode = nodeList.Item(i)
                m_ListSize += 1
                ' The array is resized for each node, so index i always stays valid and the final
                ' length matches m_ListSize.
                ReDim Preserve m_IOValueInfo(m_ListSize - 1)
                ' CUShort throws when the text is not numeric or falls outside the UInt16 range.
                work_UInt16 = CUShort(xmlNode.SelectNodes("@no")(0).InnerText)
                m_IOValueInfo(i).port_no = work_UInt16
                m_ValueNo_To_ArrayInd(work_UInt16) = CType(i, UInt16)
                m_IOValueInfo(i).name = xmlNode.SelectNodes("@name")(0).InnerText
                m_IOValueInfo(i).direction = xmlNode.SelectNodes("@direction")(0).InnerText

                ' 表示制御を行わない接点が存在するため
                Dim logicChange As XmlNodeList = xmlNode.SelectNodes("@logic_change")
                ' Without the attribute, logic_change keeps its default False, which is also what
                ' GetIoLogicChange reports for such ports.
                If logicChange.Count > 0 Then
                    m_IOValueInfo(i).logic_change = CBool(xmlNode.SelectNodes("@logic_change")(0).InnerText)
                End If

                ' Each itemN takes the text of the first element whose lang equals cultname.
                ' Elements with an empty lang seen before that match are kept as a fallback, the
                ' last one winning. If nothing matches, or the match has empty text, the fallback
                ' is used. For example, with cultname "en" and elements (lang "", "Enable") and
                ' (lang "ja", ...), item1 becomes "Enable". With no itemN element at all, the
                ' field ends as an empty string. A missing lang attribute makes the lookup throw.
                ItemlessData_str = ""
                nodeItem = xmlNode.SelectNodes("item1")
                For j = 0 To nodeItem.Count - 1
                    lang_code = nodeItem.Item(j).SelectNodes("@lang")(0).InnerText
                    If (lang_code = cultname) Then
                        m_IOValueInfo(i).item1 = nodeItem.Item(j).InnerText
                        Exit For
                    ElseIf (lang_code = "") Then
                        ItemlessData_str = nodeItem.Item(j).InnerText
                    End If
                Next
                If (m_IOValueInfo(i).item1 = "") Then
                    m_IOValueInfo(i).item1 = ItemlessData_str
                End If

                ' Same selection rule as item1, applied to item2, the jog-mode name.
                ItemlessData_str = ""
                nodeItem = xmlNode.SelectNodes("item2")
                For k = 0 To nodeItem.Count - 1
                    lang_code = nodeItem.Item(k).SelectNodes("@lang")(0).InnerText
                    If (lang_code = cultname) Then
                        m_IOValueInfo(i).item2 = nodeItem.Item(k).InnerText
                        Exit For
                    ElseIf (lang_code = "") Then
                        ItemlessData_str = nodeItem.Item(k).InnerText
                    End If
                Next
                If (m_IOValueInfo(i).item2 = "") Then
                    m_IOValueInfo(i).item2 = ItemlessData_str
                End If

                ' Same selection rule, applied to item3, the normal content text.
                ItemlessData_str = ""
                nodeItem = xmlNode.SelectNodes("item3")
                For k = 0 To nodeItem.Count - 1
                    lang_code = nodeItem.Item(k).SelectNodes("@lang")(0).InnerText
                    If (lang_code = cultname) Then
                        m_IOValueInfo(i).item3 = nodeItem.Item(k).InnerText
                        Exit For
                    ElseIf (lang_code = "") Then
                        ItemlessData_str = nodeItem.Item(k).InnerText
                    End If
                Next
                If (m_IOValueInfo(i).item3 = "") Then
                    m_IOValueInfo(i).item3 = ItemlessData_str
                End If

                ' Same selection rule, applied to item4, the jog-mode content text.
                ItemlessData_str = ""
                nodeItem = xmlNode.SelectNodes("item4")
                For k = 0 To nodeItem.Count - 1
                    lang_code = nodeItem.Item(k).SelectNodes("@lang")(0).InnerText
                    If (lang_code = cultname) Then
                        m_IOValueInfo(i).item4 = nodeItem.Item(k).InnerText
                        Exit For
                    ElseIf (lang_code = "") Then
                        ItemlessData_str = nodeItem.Item(k).InnerText
                    End If
                Next
                If (m_IOValueInfo(i).item4 = "") Then
                    m_IOValueInfo(i).item4 = ItemlessData_str
                End If
            Next

        Else
            ' A root without children is rejected rather than producing an empty port list.
            Throw New Exception("Root element doesn't have ChildNodes.")
        End If
    End Sub

    ''' <summary>
    ''' Returns the display name of the first port matching both number and direction. direction is
    ''' compared exactly, so it must be spelled as Direction_Input or Direction_Output. Control mode
    ''' 0 with command mode 3 selects item2; any other pair selects item1. With no matching port the
    ''' result is "-".
    ''' </summary>
    Public Function GetIoName(ByVal portNo As Integer, _
                            ByVal control_mode As UInt16, _
                            ByVal command_mode As UInt16, _
                            ByVal direction As String) As String
        Dim ret As String = "-"
        Dim infoIo As IOValueInfoType

        For Each infoIo In m_IOValueInfo
            If (portNo = infoIo.port_no And _
                infoIo.direction = direction) Then

                If (control_mode = 0 And command_mode = 3) Then
                    ' Jog mode
                    ret = infoIo.item2
                Else
                    ret = infoIo.item1
                End If

                Exit For

            End If
        Next
        Return ret
    End Function

    ''' <summary>
    ''' Asks each preset, in array order, whether it matches the given modes, ports and logic
    ''' values, and stops at the first that returns True. presetName is passed ByRef to every preset
    ''' tried, so its final value comes from the last preset called. With no presets it is left as
    ''' given and the result is False.
    ''' </summary>
    Public Function CollationPresetValue(ByVal control_mode As UInt16, _
                                         ByVal command_mode As UInt16, _
                                         ByVal PortNOs() As UInt16, _
                                         ByVal Logics() As UInt16, _
                                         ByRef presetName As String) As Boolean
        Dim ret As Boolean = False
        Dim infoIoPrset As IoPreset
        For Each infoIoPrset In m_IoPresetArray
            ret = infoIoPrset.CollationPresetValue(control_mode, command_mode, PortNOs, Logics, presetName)

            If (ret = True) Then
                Exit For
            End If
        Next
        Return ret
    End Function

    ''' <summary>
    ''' Lists, in preset array order, the names of presets whose control and command modes equal the
    ''' arguments and whose amplifier version, when present, passes Form1.CheckSupportAmpVersion. A
    ''' preset without a version counts as supported. The result is never Nothing: with no
    ''' qualifying preset it holds the single entry "-".
    ''' </summary>
    Public Function GetPresetNames(ByVal control_mode As UInt16, _
                                   ByVal command_mode As UInt16) As String()
        Dim objStrs() As String = Nothing
        Dim idx As UInt16 = 0

        Dim amp_version As String
        Dim tmpControl_m As UInt16
        Dim tmpCommand_m As UInt16
        Dim isSupport As Boolean
        Dim infoIoPrset As IoPreset
        Dim presetName As String
        For Each infoIoPrset In m_IoPresetArray

            tmpControl_m = infoIoPrset.GetControlMode
            tmpCommand_m = infoIoPrset.GetCommandMode

            ' 搭載アンプで動作可能かのチェック
            isSupport = True
            amp_version = infoIoPrset.GetAmpVersion
            If (amp_version Is Nothing) = False Then
                ' Versionチェック
                isSupport = Form1.CheckSupportAmpVersion(amp_version)
            End If

            If ((control_mode = tmpControl_m) _
            And (command_mode = tmpCommand_m) _
            And isSupport) Then
                presetName = infoIoPrset.GetPresetName
                If Not (presetName Is String.Empty) Then
                    ' objStrs grows by one slot for each accepted name, which keeps idx equal to
                    ' its length.
                    ReDim Preserve objStrs(idx)
                    objStrs(idx) = presetName
                    idx += 1US
                End If
            End If


        Next

        If (idx = 0) Then
            ReDim Preserve objStrs(idx)
            objStrs(idx) = "-"
        End If

        Return objStrs
    End Function

    ''' <summary>
    ''' Returns the operational mode of the first preset whose modes and name all match. 0 is
    ''' returned both when nothing matches and when the match's own mode is 0, so a result of 0 does
    ''' not by itself show that a preset was found.
    ''' </summary>
    Public Function GetPresetOperationalMode(ByVal control_mode As UInt16, _
                                       ByVal command_mode As UInt16, _
                                       ByVal targetName As String) As UInt16
        Dim operational_mode As UInt16 = 0

        Dim tmpControl_m As UInt16
        Dim tmpCommand_m As UInt16
        Dim presetName As String
        Dim infoIoPrset As IoPreset
        For Each infoIoPrset In m_IoPresetArray
            tmpControl_m = infoIoPrset.GetControlMode
            tmpCommand_m = infoIoPrset.GetCommandMode
            presetName = infoIoPrset.GetPresetName

            If ((control_mode = tmpControl_m) _
            And (command_mode = tmpCommand_m) _
            And (targetName = presetName)) Then
                operational_mode = infoIoPrset.GetOperationalMode
                Exit For
            End If
        Next

        Return operational_mode
    End Function

    ''' <summary>
    ''' Returns the value list of the first preset matching modes and name, or Nothing when none
    ''' matches, so callers must test for Nothing before using it.
    ''' </summary>
    Public Function GetPresetValueList(ByVal control_mode As UInt16, _
                                       ByVal command_mode As UInt16, _
                                       ByVal targetName As String) As IoPreset.SubPresetInfoType()
        Dim presetValues() As IoPreset.SubPresetInfoType = Nothing
        Dim tmpControl_m As UInt16
        Dim tmpCommand_m As UInt16
        Dim presetName As String
        Dim infoIoPrset As IoPreset
        For Each infoIoPrset In m_IoPresetArray

            tmpControl_m = infoIoPrset.GetControlMode
            tmpCommand_m = infoIoPrset.GetCommandMode
            presetName = infoIoPrset.GetPresetName

            If ((control_mode = tmpControl_m) _
            And (command_mode = tmpCommand_m) _
            And (targetName = presetName)) Then

                presetValues = infoIoPrset.GetPresetValueList
                Exit For
            End If


        Next

        Return presetValues
    End Function

    ''' <summary>
    ''' Same lookup as GetIoName, but returns the content text: item4 in jog mode (control 0,
    ''' command 3) and item3 otherwise. The result is "-" when no port matches.
    ''' </summary>
    Public Function GetIoContent(ByVal portNo As Integer, _
                               ByVal control_mode As UInt16, _
                               ByVal command_mode As UInt16, _
                               ByVal direction As String) As String
        Dim ret As String = "-"
        Dim infoIo As IOValueInfoType

        For Each infoIo In m_IOValueInfo
            If (portNo = infoIo.port_no And _
                infoIo.direction = direction) Then

                If (control_mode = 0 And command_mode = 3) Then
                    ' Jog mode
                    ret = infoIo.item4
                Else
                    ret = infoIo.item3
                End If

                Exit For

            End If
        Next
        Return ret
    End Function

    ''' <summary>
    ''' Builds the name from a fixed prefix plus the two-digit year, month and day, then the 24-hour
    ''' hours, minutes and seconds. For example, a time of 15:04:05 ends in "_150405". No file
    ''' extension is added.
    ''' </summary>
    Public Function DefaultIOUserPresetFileName(ByVal arg_date As DateTime) As String
        Dim headName As String = "IoSetting"
        Return (headName & "_" + Format(arg_date, "yyMMdd_HHmmss"))
    End Function

    ''' <summary>
    ''' Builds a new IoPreset from the first preset whose modes match and whose operational mode is
    ''' 0. It copies the header fields and rebuilds subStateArray as a separate array filled field
    ''' by field. With no match, the result is a freshly constructed IoPreset with none of these
    ''' fields copied.
    ''' </summary>
    Public Function GetBasePreset(ByVal control_mode As UInt16, _
                                  ByVal command_mode As UInt16) As IoPreset
        Dim controlCheck As UInt16
        Dim commandCheck As UInt16
        Dim operationalMode As UInt16
        Dim infoIoPrset As IoPreset

        Dim retPreset As New IoPreset
        Dim i As Integer
        Dim cntSub As Integer
        For Each infoIoPrset In m_IoPresetArray

            controlCheck = infoIoPrset.GetControlMode
            commandCheck = infoIoPrset.GetCommandMode
            operationalMode = infoIoPrset.GetOperationalMode

            If (control_mode = controlCheck) _
            And (command_mode = commandCheck) _
            And (operationalMode = 0) Then
                With retPreset
                    .m_IOPresetInfo.control_mode = infoIoPrset.m_IOPresetInfo.control_mode
                    .m_IOPresetInfo.command_mode = infoIoPrset.m_IOPresetInfo.command_mode
                    .m_IOPresetInfo.operational_mode = infoIoPrset.m_IOPresetInfo.operational_mode
                    .m_IOPresetInfo.name = infoIoPrset.m_IOPresetInfo.name
                    .m_IOPresetInfo.item = infoIoPrset.m_IOPresetInfo.item

                    cntSub = infoIoPrset.m_IOPresetInfo.subStateArray.Length

                    ' ReDim to cntSub - 1 creates an array of exactly cntSub elements; a source
                    ' with zero elements gives an empty array.
                    ReDim .m_IOPresetInfo.subStateArray(cntSub - 1)
                    For i = 0 To (cntSub - 1)
                        .m_IOPresetInfo.subStateArray(i).sub_no = infoIoPrset.m_IOPresetInfo.subStateArray(i).sub_no
                        .m_IOPresetInfo.subStateArray(i).direction = infoIoPrset.m_IOPresetInfo.subStateArray(i).direction
                        .m_IOPresetInfo.subStateArray(i).port_no = infoIoPrset.m_IOPresetInfo.subStateArray(i).port_no
                        .m_IOPresetInfo.subStateArray(i).logic = infoIoPrset.m_IOPresetInfo.subStateArray(i).logic
                        .m_IOPresetInfo.subStateArray(i).off_bits = infoIoPrset.m_IOPresetInfo.subStateArray(i).off_bits
                        .m_IOPresetInfo.subStateArray(i).bit_count = infoIoPrset.m_IOPresetInfo.subStateArray(i).bit_count
                        .m_IOPresetInfo.subStateArray(i).sign = infoIoPrset.m_IOPresetInfo.subStateArray(i).sign
                    Next
                End With
                Exit For
            End If
        Next

        Return retPreset
    End Function

    ''' <summary>
    ''' Keeps the given preset as the current user preset and writes it to fileName. Returns False
    ''' for Nothing or when saving throws, and the exception is discarded. The preset stays stored
    ''' even if the write failed.
    ''' </summary>
    Public Function SaveUserPresetValue(ByVal fileName As String, ByVal IoUserPreset As IoPreset) As Boolean
        Dim resultFlg As Boolean = False

        Try
            If (Not (IoUserPreset Is Nothing)) Then
                m_IoUserPreset = IoUserPreset
                m_IoUserPreset.SaveIOValueUserPreset(fileName)
                resultFlg = True
            End If
        Catch ex As Exception
        End Try
        Return resultFlg
    End Function

    ''' <summary>
    ''' Last preset passed to SaveUserPresetValue; GetUserPresetValue clears it.
    ''' </summary>
    Private m_IoUserPreset As IoPreset
    Public Sub GetUserPresetValue(ByVal fileName As String)
        Dim idx As Integer
        If Not (m_IoUserPreset Is Nothing) Then
            m_IoUserPreset = Nothing
        End If

        Dim i As Integer
        For i = 0 To (m_IoPresetArray.Length - 1)
            If (m_IoPresetArray(i).m_IOPresetInfo.item = My.Resources.WORD_PRESET_USER_FILE) Then
                ReDim Preserve m_IoPresetArray(UBound(m_IoPresetArray) - 1)
            End If
        Next


        ' The preset read from fileName is appended last and tagged with WORD_PRESET_USER_FILE. It
        ' therefore wins a first-match preset lookup only when no earlier preset matches the same
        ' arguments.
        idx = m_IoPresetArray.Length
        ReDim Preserve m_IoPresetArray(idx)
        m_IoPresetArray(idx) = New IoPreset(fileName)
        m_IoPresetArray(idx).m_IOPresetInfo.item = My.Resources.WORD_PRESET_USER_FILE
    End Sub

    ''' <summary>
    ''' Returns the logic_change flag of the first port matching both number and direction, or False
    ''' when none matches.
    ''' </summary>
    Public Function GetIoLogicChange(ByVal portNo As Integer, _
                            ByVal direction As String) As Boolean
        Dim ret As Boolean = False
        Dim infoIo As IOValueInfoType

        For Each infoIo In m_IOValueInfo
            If (portNo = infoIo.port_no And _
                infoIo.direction = direction) Then
                ret = infoIo.logic_change
                Exit For
            End If
        Next
        Return ret
    End Function
End Class
