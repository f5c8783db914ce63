Option Explicit On

Imports System.Xml
Imports System.Globalization

''' <summary>
''' One I/O preset: the function (an IoValue port number) and logic that each I/O terminal takes
''' for one control mode and command mode, read from an IOValue_Preset*.xml or a user file.
''' </summary>
Public Class IoPreset

    ''' <summary>
    ''' One I/O terminal of a preset, read from a sub_state element. sub_no, port_no, logic,
    ''' off_bits, bit_count and sign must be present and convertible on read, while direction is
    ''' taken as any string.
    ''' </summary>
    Public Structure SubPresetInfoType
        Public sub_no As UInt16
        Public direction As String  ' IoValue.Direction_Input / IoValue.Direction_Output
        Public port_no As UInt16
        Public logic As UInt16
        Public off_bits As UInt16
        Public bit_count As UInt16
        ''' <summary>
        ''' Read with CBool and written with CStr, which gives "True" or "False", so a saved file
        ''' reads back to the same value.
        ''' </summary>
        Public sign As Boolean
    End Structure

    ''' <summary>
    ''' A whole preset. subStateArray keeps the document order of the sub_state elements, and
    ''' CollationPresetValue compares against it index by index, so that order is part of a preset's
    ''' identity.
    ''' </summary>
    Public Structure IOPresetInfoType
        Public control_mode As UInt16
        Public command_mode As UInt16
        Public operational_mode As UInt16
        ''' <summary>
        ''' Stays Nothing when the file has no amp_version attribute, and the save then omits the
        ''' attribute, so its absence survives a round trip.
        ''' </summary>
        Public amp_version As String
        Public name As String
        Public item As String
        Public subStateArray() As SubPresetInfoType
    End Structure

    ''' <summary>
    ''' Public, so a preset made with the parameterless constructor, whose fields are all defaults
    ''' (modes 0, strings and array Nothing), can be filled in before it is saved.
    ''' </summary>
    Public m_IOPresetInfo As IOPresetInfoType

    ''' <summary>
    ''' Written as class_version on save. On read, any other value, a missing attribute included,
    ''' makes the constructor throw.
    ''' </summary>
    Private Const m_PresetFileVer As String = "1.0"
    Private Const PresetXML_root_name As String = "HPSDriverIOPreset"

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Throws when class_version is not "1.0". The name is the first whose lang equals the UI
    ''' culture's parent name, else the last with lang="".
    ''' </summary>
    Public Sub New(ByVal fileName As String)
        Dim xmlDocument As New XmlDocument
        xmlDocument.Load(fileName)
        Dim rootelement As XmlElement = xmlDocument.DocumentElement

        If rootelement.GetAttribute("class_version") <> m_PresetFileVer Then
            Throw New System.Exception("HPSDriverIOPreset:'class_version' is different.")
        End If
        With m_IOPresetInfo
            ' CUShort throws on a missing or non-numeric attribute and on a value above 65535, so
            ' all three modes are required.
            .control_mode = CUShort(rootelement.GetAttribute("control_mode"))
            .command_mode = CUShort(rootelement.GetAttribute("command_mode"))
            .operational_mode = CUShort(rootelement.GetAttribute("operational_mode"))
            If rootelement.HasAttribute("amp_version") Then
                .amp_version = rootelement.GetAttribute("amp_version")
            End If

            ' For a UI culture such as en-US this is "en". For a neutral culture the parent is the
            ' invariant culture, whose name is empty, so the first lang="" name then wins in the
            ' loop instead of the last.
            Dim cultname As String = CultureInfo.CurrentUICulture.Parent.Name
            Dim nameless As String = ""
            For Each nameNode As XmlElement In rootelement.SelectNodes("name")
                If nameNode.GetAttribute("lang") = cultname Then
                    .name = nameNode.InnerText
                    Exit For
                ElseIf nameNode.GetAttribute("lang") = "" Then
                    nameless = nameNode.InnerText
                End If
            Next
            ' In Visual Basic a Nothing string compares equal to "". This therefore catches both
            ' the case with no culture match and a matching name with empty text.
            If .name = "" Then
                .name = nameless
            End If

            Dim subStates As XmlNodeList = rootelement.SelectNodes("sub_state")
            ' With no sub_state elements this is ReDim to -1: an empty array rather than Nothing,
            ' so Length is 0 in CollationPresetValue.
            ReDim .subStateArray(subStates.Count - 1)
            For i As Integer = 0 To subStates.Count - 1
                Dim subState As XmlElement = CType(subStates.Item(i), XmlElement)
                .subStateArray(i).sub_no = CUShort(subState.GetAttribute("sub_no"))
                .subStateArray(i).direction = subState.GetAttribute("direction")
                .subStateArray(i).port_no = CUShort(subState.GetAttribute("port_no"))
                .subStateArray(i).logic = CUShort(subState.GetAttribute("logic"))
                .subStateArray(i).off_bits = CUShort(subState.GetAttribute("off_bits"))
                .subStateArray(i).bit_count = CUShort(subState.GetAttribute("bit_count"))
                .subStateArray(i).sign = CBool(subState.GetAttribute("sign"))
            Next
        End With
    End Sub

    Public Function GetControlMode() As UInt16
        Return m_IOPresetInfo.control_mode
    End Function

    Public Function GetCommandMode() As UInt16
        Return m_IOPresetInfo.command_mode
    End Function

    Public Function GetOperationalMode() As UInt16
        Return m_IOPresetInfo.operational_mode
    End Function

    ''' <summary>
    ''' Nothing when the file gives no amp_version.
    ''' </summary>
    Public Function GetAmpVersion() As String
        Return m_IOPresetInfo.amp_version
    End Function

    Public Function GetPresetName() As String
        Return m_IOPresetInfo.name
    End Function

    ''' <summary>
    ''' Returns the stored array itself, so changes made through it alter this preset.
    ''' </summary>
    Public Function GetPresetValueList() As SubPresetInfoType()
        Return m_IOPresetInfo.subStateArray
    End Function

    ''' <summary>
    ''' True, with presetName set to this preset's name, when both modes are this preset's and the
    ''' arrays hold, index by index, exactly the sub states' port_no and logic.
    ''' </summary>
    Public Function CollationPresetValue(ByVal control_mode As UInt16, _
                                         ByVal command_mode As UInt16, _
                                         ByVal PortNOs() As UInt16, _
                                         ByVal Logics() As UInt16, _
                                         ByRef presetName As String) As Boolean
        With m_IOPresetInfo
            If control_mode <> .control_mode Or command_mode <> .command_mode Then
                Return False
            End If
            ' Both arrays must match the sub state count. For example, three sub states with
            ' PortNOs of length 3 and Logics of length 2 give False before any element is read.
            If PortNOs.Length <> .subStateArray.Length Or Logics.Length <> .subStateArray.Length Then
                Return False
            End If
            For i As Integer = 0 To .subStateArray.Length - 1
                ' Only port_no and logic take part. sub_no, direction, the bit-field members,
                ' operational_mode and amp_version are never compared.
                If PortNOs(i) <> .subStateArray(i).port_no Or Logics(i) <> .subStateArray(i).logic Then
                    Return False
                End If
            Next
            presetName = .name
        End With
        Return True
    End Function

    ''' <summary>
    ''' Writes this preset in the preset file format, its name with lang="".
    ''' </summary>
    Public Sub SaveIOValueUserPreset(ByVal fileName As String)
        Dim xdoc As New XmlDocument
        xdoc.AppendChild(xdoc.CreateXmlDeclaration("1.0", "UTF-8", Nothing))
        Dim root As XmlElement = xdoc.CreateElement(PresetXML_root_name)
        xdoc.AppendChild(root)
        With m_IOPresetInfo
            root.SetAttribute("class_version", m_PresetFileVer)
            root.SetAttribute("control_mode", CStr(.control_mode))
            root.SetAttribute("command_mode", CStr(.command_mode))
            root.SetAttribute("operational_mode", CStr(.operational_mode))
            If Not .amp_version Is Nothing Then
                root.SetAttribute("amp_version", .amp_version)
            End If

            Dim nameElem As XmlElement = xdoc.CreateElement("name")
            ' An empty lang makes this the fallback name in the reading constructor, so the saved
            ' name is found on any UI culture.
            nameElem.SetAttribute("lang", "")
            nameElem.InnerText = .name
            root.AppendChild(nameElem)

            For Each subState As SubPresetInfoType In .subStateArray
                Dim subElem As XmlElement = xdoc.CreateElement("sub_state")
                subElem.SetAttribute("sub_no", CStr(subState.sub_no))
                subElem.SetAttribute("direction", subState.direction)
                subElem.SetAttribute("port_no", CStr(subState.port_no))
                subElem.SetAttribute("logic", CStr(subState.logic))
                subElem.SetAttribute("off_bits", CStr(subState.off_bits))
                subElem.SetAttribute("bit_count", CStr(subState.bit_count))
                subElem.SetAttribute("sign", CStr(subState.sign))
                root.AppendChild(subElem)
            Next
        End With
        xdoc.Save(fileName)
    End Sub
End Class
