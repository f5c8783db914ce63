' Holds an amplifier's parameter table in memory: a list of main parameters, each split into sub
' parameters that occupy bit fields of one main value. The constructor builds the table from a
' controller definition XML, keeping only main entries marked for display, and then appends fixed
' entries for main numbers 112, 128, 466 and 120. Values flow both ways between a main value and
' its subs through the Update methods, while read_param_xml and save_param_xml load and store user
' value files. m_main_no_to_array_ind and each entry's sub_no_to_array_ind turn parameter numbers
' into array indexes, and the lookup methods go through them.
Imports System.Xml
Imports System.IO

''' <summary>
''' Callers work through main and sub numbers rather than array indexes; all state lives in the
''' array and index maps below.
''' </summary>
Public Class Parameters
    ''' <summary>
    ''' Bit positions inside the 16-bit show_parameter mask read for each sub_param. GetShowParamBit
    ''' tests one of them, so bit 3 of the mask (value 8) decides waveformDisplay and bit 0 (value
    ''' 1) decides fineTuningDisplay.
    ''' </summary>
    Public Const SHOWPARAM_BIT_FINETUNING As Integer = 0
    Public Const SHOWPARAM_BIT_SIMPLETUNING As Integer = 1
    Public Const SHOWPARAM_BIT_AUTOTUNING As Integer = 2
    Public Const SHOWPARAM_BIT_WAVEMONITOR As Integer = 3
    Public Const SHOWPARAM_BIT_RESERVE04 As Integer = 4
    Public Const SHOWPARAM_BIT_RESERVE05 As Integer = 5
    Public Const SHOWPARAM_BIT_RESERVE06 As Integer = 6
    Public Const SHOWPARAM_BIT_RESERVE07 As Integer = 7
    Public Const SHOWPARAM_BIT_SPEEDCONTROL As Integer = 8
    Public Const SHOWPARAM_BIT_POSITIONCONTROL As Integer = 9
    Public Const SHOWPARAM_BIT_TORQUECONTROL As Integer = 10
    Public Const SHOWPARAM_BIT_RESERVE11 As Integer = 11
    Public Const SHOWPARAM_BIT_RESERVE12 As Integer = 12
    Public Const SHOWPARAM_BIT_RESERVE13 As Integer = 13
    Public Const SHOWPARAM_BIT_PI As Integer = 14
    Public Const SHOWPARAM_BIT_PIANDRPP As Integer = 15

    ''' <summary>
    ''' One main parameter: value holds the whole word and sub_param_array holds the fields taken
    ''' from it. sub_no_to_array_ind maps each sub number to its index in sub_param_array and must
    ''' be created before any sub is mapped. waveformDisplay and fineTuningDisplay are overwritten
    ''' by each sub while loading, so the last sub's mask decides them.
    ''' </summary>
    Public Structure main_param_type
        Dim name As String
        Dim main_no As UInt16
        Dim writable As Boolean
        Dim display As Boolean
        Dim repowerPwr As Boolean
        Dim sub_total_num As UInt16
        Dim word As UInt32
        Dim sub_param_array As sub_param_type()
        Dim sub_no_to_array_ind As SortedList(Of UInt16, UInt16)
        Dim value As UInt32
        Dim gainDisplay As Boolean
        Dim showParameter As UInt16
        Dim waveformDisplay As Boolean
        Dim fineTuningDisplay As Boolean
    End Structure
    ''' <summary>
    ''' One field of a main parameter, placed by off_bits and bit_count, with sign marking it
    ''' signed. value is the current setting and default_value the value from the definition file.
    ''' lower_limit, upper_limit and exceptional_value are the rules Validate applies. change marks
    ''' a value as changed, disable drops it from save_param_xml, and existanceInFile is a flag kept
    ''' for callers.
    ''' </summary>
    Public Structure sub_param_type
        Dim sub_no As UInt16
        Dim item As String
        Dim description As String
        Dim unit As String
        Dim off_bits As UInt16
        Dim bit_count As UInt16
        Dim sign As Boolean
        Dim value As Int64
        Dim default_value As Int64
        Dim lower_limit As Int64
        Dim upper_limit As Int64
        Dim exceptional_value As Int64()
        Dim change As Boolean
        Dim existanceInFile As Boolean
        Dim supportAmpVersion As String
        Dim disable As Boolean
    End Structure
    ''' <summary>
    ''' Starts as an empty array rather than Nothing, so Length is 0 and the append code in
    ''' setTuningMode and the other helpers can grow it with ReDim Preserve.
    ''' </summary>
    Dim m_main_param_array As main_param_type() = {}

    ''' <summary>
    ''' Root name for files written by save_param_xml. Controller definition files are checked for
    ''' class_version and for use equal to "controller". User value files carry use "user" and an
    ''' instance version, which read_param_xml checks against the list below.
    ''' </summary>
    Private Const ParamerterSetXML_root_name As String = "S-FLAG_AmplifierPramerterSet"
    Private Const ParamerterSet_class_version As String = "2.0"
    Private Const ParamerterSet_use_controller As String = "controller"
    Private Const ParamerterSet_use_user As String = "user"
    Private Const ParamerterSet_use_user_instance As String = "10.2"
    ''' <summary>
    ''' One-element list of instance versions that read_param_xml accepts. It holds the same version
    ''' that save_param_xml writes, so a saved file reads back.
    ''' </summary>
    Private ReadOnly ParamerterSet_use_user_instance_ReadAuthorized() As String = New String(0) {ParamerterSet_use_user_instance}
    Private Const ParamerterSet_type As String = "parameter"
    ''' <summary>
    ''' Counts the sub parameters loaded from displayed main entries, plus one for each entry
    ''' appended by the set helpers; reset to 0 at the start of read_param_cont_xml.
    ''' </summary>
    Dim m_DispListSize As UInt32
    ''' <summary>
    ''' Maps a main number to its index in m_main_param_array. Only displayed entries from the file
    ''' and the appended entries are in it, so methods without a Try throw KeyNotFoundException for
    ''' any other main number.
    ''' </summary>
    Private m_main_no_to_array_ind As New SortedList(Of UInt16, UInt16)
    Private m_GainOnly As Boolean
    Private m_LinkPort As String = ""
    Private m_LinkFile As String = ""

    ''' <summary>
    ''' Builds "port:address" only when port is non-empty and the address is positive; for example,
    ''' port "P" and 2 give "P:2". Any other input clears the link to the empty string.
    ''' </summary>
    Public Sub SetLinkPort(ByVal port As String, ByVal slabeAddr As Integer)
        If (port <> "" And slabeAddr > 0) Then
            m_LinkPort = port & ":" & slabeAddr
        Else
            m_LinkPort = ""
        End If
    End Sub

    Public Function GetLinkPort() As String
        Return m_LinkPort
    End Function
    Public Sub SetLinkFile(ByVal fileName As String)
        m_LinkFile = fileName
    End Sub

    Public Function GetLinkFile() As String
        Return m_LinkFile
    End Function

    ''' <summary>
    ''' With PointTable, the definition file is loaded with every sub's change flag False and
    ''' nothing is appended. Otherwise the file is loaded with change True, then entries for main
    ''' numbers 112, 128, 466 and 120 are appended in that order. The Boolean from
    ''' read_param_cont_xml is not checked, so the appended entries are added even after a failed or
    ''' partial load.
    ''' </summary>
    Public Sub New(ByVal fname As String, Optional ByVal argGainOnly As Boolean = False, Optional ByVal PointTable As Boolean = False)
        m_GainOnly = argGainOnly
        If PointTable Then
            read_param_cont_xml(fname, PointTable)
        Else
            read_param_cont_xml(fname)
            ' An appended entry whose main number already came from the file gets a new array
            ' slot, and the index map then points to the new slot instead of the loaded one.
            setTuningMode(112)
            setTuningMode(128)
            setAmplifierType()
            ' setTuningSwitch runs last, after the file load, so it can find main number 120 if
            ' the file supplied it and add its sub to that entry.
            setTuningSwitch()
        End If
    End Sub

    ''' <summary>
    ''' Loads a user value file over the current table: each sub_param value is stored with change
    ''' True, and the main value is then rebuilt from that sub. Values are taken as read, with no
    ''' limit check; ValidateAndModifyAll performs that step. Errors from Load and a missing use or
    ''' instance_version attribute are not caught here and reach the caller.
    ''' </summary>
    Public Sub read_param_xml(ByVal fname As String)
        Dim xdoc As New System.Xml.XmlDocument
        xdoc.Load(fname)

        Dim root As System.Xml.XmlElement
        ' ルート要素の取得
        root = xdoc.DocumentElement

        ' A file whose use attribute is not "user" is rejected with a message, and no value is
        ' changed.
        Dim use As String = root.SelectNodes("@use")(0).InnerText
        If use <> ParamerterSet_use_user Then
            MsgBox("S-FLAG_AmplifierPramerterSet:'use' is different.", MsgBoxStyle.OkOnly, "HNC")
            Exit Sub
        End If
        Dim instance_version As String = root.SelectNodes("@instance_version")(0).InnerText

        Dim ii As Integer
        Dim isReadAuthorized As Boolean = False
        For ii = 0 To ParamerterSet_use_user_instance_ReadAuthorized.Length - 1
            If instance_version = ParamerterSet_use_user_instance_ReadAuthorized(ii) Then
                isReadAuthorized = True
                Exit For
            End If
        Next
        ' Only an exact string match counts, so an instance_version outside the accepted list ends
        ' the load with nothing changed, unlike read_param_cont_xml, where mismatches only warn.
        If isReadAuthorized = False Then
            MsgBox("S-FLAG_AmplifierPramerterSet:instance_version: " & My.Resources.MSG_DISAGREE, MsgBoxStyle.OkOnly, "HNC")
            Exit Sub
        End If


        ' GetElementsByTagName finds main_param elements at any depth below the root, while
        ' sub_param is then searched only among the direct children of each main_param.
        If root.HasChildNodes Then
            ' 子要素の取得
            Dim main_params As System.Xml.XmlNodeList = root.GetElementsByTagName("main_param")

            For ii = 0 To main_params.Count - 1
                Dim main_param As XmlNode
                Dim main_no As UInt32
                Dim sub_no As UInt32

                main_param = main_params.Item(ii)

                ' Val reads the leading number and yields 0 for text without one, so a malformed
                ' main_no becomes 0 and then fails the lookup in SetSubParam.
                main_no = Val(main_param.SelectNodes("@main_no")(0).InnerText)
                Dim sub_params As XmlNodeList = main_param.SelectNodes("sub_param")
                Dim jj As Integer
                Dim sub_param As XmlNode

                For jj = 0 To sub_params.Count - 1
                    sub_param = sub_params.Item(jj)
                    sub_no = Val(sub_param.SelectNodes("@sub_no")(0).InnerText)

                    ' A main or sub number absent from the table makes the index lookups throw
                    ' KeyNotFoundException. It is caught for each sub, a message is shown and the
                    ' loop continues, so the remaining values still load.
                    Try
                        SetSubParam(main_no, sub_no, Val(sub_param.SelectNodes("value")(0).InnerText), True)
                        ' Must follow SetSubParam, because the main value is rebuilt from the sub
                        ' value just stored; skipping it leaves the main word out of step with its
                        ' subs.
                        UpdateMainParamBySubParam(main_no, sub_no)
                    Catch ex As Exception
                        MsgBox(My.Resources.WORD_Parameter & " MainNo:" & main_no & " SubNo:" & jj & vbNewLine & My.Resources.MSG_ParamRead_Failed, MsgBoxStyle.OkOnly, "HNC")
                    End Try


                Next
            Next ii
        End If
    End Sub

    ''' <summary>
    ''' Only main_param elements with display True are kept. For each kept entry, every sub_param's
    ''' bit layout, limits, default, exceptional values and culture-specific item and description
    ''' are read, and the sub value is folded into the main value as it goes. Returns False after a
    ''' message when the root has no child nodes or when anything throws, such as a missing
    ''' attribute or child element or non-numeric text. Entries finished before a failure stay in
    ''' the array.
    ''' </summary>
    Private Function read_param_cont_xml(ByVal fname As String, Optional ByVal PointTable As Boolean = False) As Boolean
        Dim xdoc As New System.Xml.XmlDocument
        Dim myCI As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CurrentUICulture
        Dim myCultureName As String
        Dim mNdx As Integer = 0

        ' The parent of the UI culture gives the neutral name, for example ja for a UI culture of
        ' ja-JP. It is compared with each item's and description's lang attribute.
        myCultureName = myCI.Parent.Name

        m_DispListSize = 0

        ' ファイルの読み込み
        Try
            ' ルート要素の取得
            xdoc.Load(fname)
            Dim root As System.Xml.XmlElement = xdoc.DocumentElement
            ' class_version and use mismatches only show a warning; loading carries on with the
            ' same file.
            Dim class_version As String = root.SelectNodes("@class_version")(0).InnerText
            If class_version <> ParamerterSet_class_version Then
                MsgBox("S-FLAG_AmplifierPramerterSet:'class_version' is different.", MsgBoxStyle.OkOnly, "HNC")
            End If
            Dim use As String = root.SelectNodes("@use")(0).InnerText
            If use <> ParamerterSet_use_controller Then
                MsgBox("S-FLAG_AmplifierPramerterSet:'use' is different.", MsgBoxStyle.OkOnly, "HNC")
            End If
            ' Without child nodes the method returns False and leaves m_main_param_array as it
            ' was, which is empty for a new instance.
            If root.HasChildNodes Then
                ' 子要素の取得
                Dim main_params As XmlNodeList = root.GetElementsByTagName("main_param")
                ' This is only a warning too. With no main_param, the array stays empty.
                If main_params.Count = 0 Then
                    MsgBox("parameter_cont File doesn't have 'main_param'node.", MsgBoxStyle.OkOnly, "HNC")
                End If

                Dim ii As Integer
                Dim main_param As XmlNode,
                    sub_param As XmlNode,
                    sub_params As XmlNodeList,
                    disp As Boolean
                For ii = 0 To main_params.Count - 1
                    main_param = main_params.Item(ii)
                    ' CBool accepts "True", "False" or a number. Text it cannot convert throws and
                    ' ends the whole load through the outer Catch.
                    disp = CBool(main_param.SelectNodes("@display")(0).InnerText)
                    If disp = True Then
                        If (m_GainOnly = False) Or disp Then
                            ' mNdx counts only kept entries, so indexes stay dense when display
                            ' False entries are skipped. Each new entry needs its own SortedList
                            ' before sub numbers are mapped into it.
                            ReDim Preserve m_main_param_array(mNdx)
                            m_main_param_array(mNdx).sub_no_to_array_ind = New SortedList(Of UInt16, UInt16)
                            m_main_param_array(mNdx).display = disp
                            m_main_param_array(mNdx).main_no = CType(main_param.SelectNodes("@main_no")(0).InnerText, UInt16)
                            ' A later main_param with the same main_no overwrites this mapping,
                            ' leaving the earlier entry in the array but unreachable by number.
                            m_main_no_to_array_ind(m_main_param_array(mNdx).main_no) = mNdx
                            m_main_param_array(mNdx).name = main_param.SelectNodes("@name")(0).InnerText
                            m_main_param_array(mNdx).writable = CBool(main_param.SelectNodes("@writabe")(0).InnerText)
                            m_main_param_array(mNdx).repowerPwr = CBool(main_param.SelectNodes("@repower_PWR")(0).InnerText)
                            ' main_param("sub_total_num") takes the first child element of that
                            ' name; a missing element gives Nothing, and reading InnerText then
                            ' throws. The count is stored as given and not compared with the
                            ' number of sub_param elements, yet setTuningSwitch later uses it as
                            ' the next free slot.
                            m_main_param_array(mNdx).sub_total_num = CType(main_param("sub_total_num").InnerText, UInt16)

                            m_main_param_array(mNdx).word = CType(main_param("word").InnerText, UInt32)

                            sub_params = main_param.SelectNodes("sub_param")

                            ' With no sub_param children the upper bound is -1, which ReDim turns
                            ' into an empty array, so every loop over the subs simply skips this
                            ' entry.
                            ReDim m_main_param_array(mNdx).sub_param_array(sub_params.Count - 1)
                            Dim ind As Integer
                            For ind = 0 To sub_params.Count - 1
                                sub_param = sub_params.Item(ind)
                                With m_main_param_array(mNdx).sub_param_array(ind)
                                    .sub_no = CType(sub_param.SelectNodes("@sub_no")(0).InnerText, UInt16)
                                    ' A repeated sub_no overwrites this entry, so lookups reach
                                    ' the later sub.
                                    m_main_param_array(mNdx).sub_no_to_array_ind(.sub_no) = ind 'Subパラメータ番号とインデックスの対応テーブル

                                    Dim show_parameter As UInt16,
                                        showDefString As String
                                    showDefString = sub_param.SelectNodes("@show_parameter")(0).InnerText
                                    ' Parses the attribute as a base-2 string. Characters other
                                    ' than 0 and 1 throw, and the result must fit in UInt16.
                                    show_parameter = Convert.ToInt32(showDefString, 2)

                                    Dim waveformDisplay As Boolean
                                    Dim fineTuningDisplay As Boolean
                                    waveformDisplay = GetShowParamBit(show_parameter, SHOWPARAM_BIT_WAVEMONITOR)
                                    fineTuningDisplay = GetShowParamBit(show_parameter, SHOWPARAM_BIT_FINETUNING)
                                    ' These flags live on the main entry, so each sub overwrites
                                    ' them and the last sub's mask is what remains.
                                    m_main_param_array(mNdx).waveformDisplay = waveformDisplay
                                    m_main_param_array(mNdx).fineTuningDisplay = fineTuningDisplay

                                    .supportAmpVersion = sub_param.SelectNodes("@amp_version")(0).InnerText
                                    .bit_count = CType(sub_param("bit_count").InnerText, UInt16)
                                    .off_bits = CType(sub_param("off_bits").InnerText, UInt16)
                                    .sign = CBool(sub_param("sign").InnerText)
                                    ' An empty unit becomes "[-]", and empty value, upper_limit
                                    ' and lower_limit become 0. A sub with both limits empty
                                    ' therefore has range 0 to 0, and Validate moves any other
                                    ' value to 0.
                                    If sub_param("unit").InnerText <> "" Then
                                        .unit = sub_param("unit").InnerText
                                    Else
                                        .unit = "[-]"
                                    End If
                                    If sub_param("value").InnerText <> "" Then
                                        .value = CType(sub_param("value").InnerText, Int64)
                                    Else
                                        .value = 0
                                    End If
                                    ' default_value keeps the value from this file; Validate falls
                                    ' back to it for unparsable input and for exceptional values.
                                    .default_value = .value
                                    If sub_param("upper_limit").InnerText <> "" Then
                                        .upper_limit = CType(sub_param("upper_limit").InnerText, Int64)
                                    Else
                                        .upper_limit = 0
                                    End If
                                    If sub_param("lower_limit").InnerText <> "" Then
                                        .lower_limit = CType(sub_param("lower_limit").InnerText, Int64)
                                    Else
                                        .lower_limit = 0
                                    End If
                                    ' In point table mode subs start as unchanged; otherwise each
                                    ' loaded value counts as changed.
                                    If PointTable Then
                                        .change = False
                                    Else
                                        .change = True
                                    End If

                                    Dim exceptional_value_text As String
                                    exceptional_value_text = sub_param("exceptional_value").InnerText
                                    ' Comma-separated list; for example, "0,3" gives {0, 3}, and
                                    ' Val turns each piece into a number, or 0 for a piece without
                                    ' one. An empty element leaves exceptional_value Nothing,
                                    ' which Validate checks for.
                                    If exceptional_value_text <> "" Then
                                        Dim exceptional_value As String() = exceptional_value_text.Split(",")
                                        If exceptional_value.Length <> 0 Then
                                            ReDim .exceptional_value(exceptional_value.Length - 1)
                                            Dim ii3 As Integer
                                            For ii3 = 0 To exceptional_value.Length - 1
                                                .exceptional_value(ii3) = CType(Val(exceptional_value(ii3)), Int64)
                                            Next
                                        End If
                                    End If

                                    Dim lang As String
                                    Dim item_nolang As String = ""
                                    Dim items As XmlNodeList = sub_param.SelectNodes("item")
                                    Dim ii2 As Integer
                                    ' The first item whose lang equals the neutral culture name
                                    ' wins and ends the search. Items with an empty lang are
                                    ' remembered, keeping the last one seen before the search
                                    ' ended. That text is used as a fallback when no match was
                                    ' found or the matched text is empty.
                                    For ii2 = 0 To items.Count - 1
                                        lang = items.Item(ii2).SelectNodes("@lang")(0).InnerText
                                        If (lang = myCultureName) Then
                                            .item = items.Item(ii2).InnerText
                                            Exit For ' search finish
                                        ElseIf lang = "" Then
                                            item_nolang = items.Item(ii2).InnerText
                                        End If
                                    Next
                                    If .item = "" Then
                                        .item = item_nolang
                                    End If

                                    ' Same selection rule as for item, applied to the description
                                    ' elements.
                                    Dim description_nolang As String = ""
                                    Dim descriptions As XmlNodeList = sub_param.SelectNodes("description")
                                    For ii2 = 0 To descriptions.Count - 1
                                        lang = descriptions.Item(ii2).SelectNodes("@lang")(0).InnerText
                                        If (lang = myCultureName) Then
                                            .description = descriptions.Item(ii2).InnerText
                                            Exit For ' search finish
                                        ElseIf lang = "" Then
                                            description_nolang = descriptions.Item(ii2).InnerText
                                        End If
                                    Next
                                    If .description = "" Then
                                        .description = description_nolang
                                    End If

                                End With
                                ' The main value starts at 0. Each sub's value is passed with its
                                ' off_bits, bit_count and sign to SetBitField_UInt32, and the
                                ' result becomes the new main value, so after the loop every sub
                                ' has been applied.
                                m_main_param_array(mNdx).value = NumericalCalcuration.SetBitField_UInt32(m_main_param_array(mNdx).value, _
                                        m_main_param_array(mNdx).sub_param_array(ind).value, _
                                        m_main_param_array(mNdx).sub_param_array(ind).off_bits, _
                                        m_main_param_array(mNdx).sub_param_array(ind).bit_count, _
                                        m_main_param_array(mNdx).sub_param_array(ind).sign)
                                ' Counted per sub, not per main entry.
                                m_DispListSize += 1

                            Next
                            mNdx += 1
                        End If
                    End If
                Next
            Else
                MsgBox("Root element doesn't have ChildNodes.", MsgBoxStyle.OkOnly, "HNC")
                Return False
            End If
            ' Also reached when there are no main_param elements, leaving the array empty.
            Return True
        Catch ex As Exception
            MsgBox(My.Resources.MSG_ParamContFileLoad_FAILED & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "HNC")
            Return False
        End Try
    End Function
    ReadOnly Property GainOnly As Boolean
        Get
            Return m_GainOnly
        End Get
    End Property


    ''' <summary>
    ''' アンプ用パラメータリストの個数
    ''' </summary>
    ''' <returns>アンプ用パラメータリストの個数</returns>
    ReadOnly Property GetDispListSize As Integer
        Get
            Return m_DispListSize
        End Get
    End Property

    ''' <summary>
    ''' Appends a hidden, writable entry for the given main number with one unsigned 4-bit sub at
    ''' bit 0, value 0 and range 0 to 2, then packs that value into the main value. It adds a new
    ''' slot even if the number already exists, and returns False only if something throws.
    ''' </summary>
    Private Function setTuningMode(ByVal main_no As UInt16) As Boolean
        ' m_main_param_array starts empty, so this also works when the file gave no entries.
        Dim newArraySize As Integer = m_main_param_array.Length - 1
        Try
            Dim display As Boolean = False

            newArraySize += 1
            ReDim Preserve m_main_param_array(newArraySize)
            m_main_param_array(newArraySize).sub_no_to_array_ind = New SortedList(Of UInt16, UInt16)
            m_main_param_array(newArraySize).main_no = main_no
            m_main_no_to_array_ind(m_main_param_array(newArraySize).main_no) = newArraySize
            m_main_param_array(newArraySize).display = display
            m_main_param_array(newArraySize).name = "Change Tuning Mode"
            m_main_param_array(newArraySize).writable = True
            m_main_param_array(newArraySize).repowerPwr = False
            m_main_param_array(newArraySize).sub_total_num = 1
            m_main_param_array(newArraySize).word = 16

            ' The single sub has index 0 and sub number 0, so lookups with sub number 0 reach it.
            ReDim m_main_param_array(newArraySize).sub_param_array(0)
            Dim subNdx As Integer = 0
            With m_main_param_array(newArraySize).sub_param_array(subNdx)
                .sub_no = 0
                m_main_param_array(newArraySize).sub_no_to_array_ind(.sub_no) = subNdx

                Dim show_parameter As UInt16,
                    showDefString As String

                ' Binary 0000001000000111 is 519, with bits 0, 1, 2 and 9 set. Bit 3 is clear, so
                ' waveformDisplay becomes False; bit 0 is set, so fineTuningDisplay becomes True.
                showDefString = "0000001000000111"
                show_parameter = Convert.ToInt32(showDefString, 2)

                Dim waveformDisplay As Boolean
                Dim fineTuningDisplay As Boolean
                waveformDisplay = GetShowParamBit(show_parameter, SHOWPARAM_BIT_WAVEMONITOR)
                fineTuningDisplay = GetShowParamBit(show_parameter, SHOWPARAM_BIT_FINETUNING)
                m_main_param_array(newArraySize).waveformDisplay = waveformDisplay
                m_main_param_array(newArraySize).fineTuningDisplay = fineTuningDisplay

                .bit_count = 4
                .off_bits = 0
                .sign = False
                .unit = "[-]"
                .value = 0
                .default_value = .value
                .upper_limit = 2
                .lower_limit = 0
                .change = True

                ' Item and description are empty, so the entry has no display text unless
                ' ChengeParameterContValue later supplies it.
                .item = ""
                .description = ""

            End With
            ' The new slot's main value is 0 before this call.
            m_main_param_array(newArraySize).value = NumericalCalcuration.SetBitField_UInt32(m_main_param_array(newArraySize).value, _
                                        m_main_param_array(newArraySize).sub_param_array(subNdx).value, _
                                        m_main_param_array(newArraySize).sub_param_array(subNdx).off_bits, _
                                        m_main_param_array(newArraySize).sub_param_array(subNdx).bit_count, _
                                        m_main_param_array(newArraySize).sub_param_array(subNdx).sign)
            m_DispListSize += 1
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Appends a hidden entry for main number 466 whose single sub is a signed field 32 bits wide
    ''' starting at bit 0, with limits covering the whole Int32 range, -2147483648 to 2147483647.
    ''' Like setTuningMode, it always takes a new slot.
    ''' </summary>
    Private Function setAmplifierType() As Boolean
        Dim newArraySize As Integer = m_main_param_array.Length - 1
        Try
            Dim display As Boolean = False

            newArraySize += 1
            ReDim Preserve m_main_param_array(newArraySize)
            m_main_param_array(newArraySize).sub_no_to_array_ind = New SortedList(Of UInt16, UInt16)
            m_main_param_array(newArraySize).main_no = 466
            m_main_no_to_array_ind(m_main_param_array(newArraySize).main_no) = newArraySize
            m_main_param_array(newArraySize).display = display
            m_main_param_array(newArraySize).name = "SI2_TYPE_AMP_2"
            m_main_param_array(newArraySize).writable = True
            m_main_param_array(newArraySize).repowerPwr = False
            m_main_param_array(newArraySize).sub_total_num = 1
            m_main_param_array(newArraySize).word = &H20

            ReDim m_main_param_array(newArraySize).sub_param_array(0)
            Dim subNdx As Integer = 0
            With m_main_param_array(newArraySize).sub_param_array(subNdx)
                .sub_no = 0
                m_main_param_array(newArraySize).sub_no_to_array_ind(.sub_no) = subNdx

                m_main_param_array(newArraySize).waveformDisplay = False
                m_main_param_array(newArraySize).fineTuningDisplay = False

                .bit_count = &H20
                .off_bits = 0
                .sign = True
                .unit = "[-]"
                .value = 0
                .default_value = .value
                .upper_limit = &H7FFFFFFFL
                .lower_limit = -2147483648L
                .change = True

                .item = ""
                .description = ""

            End With
            m_main_param_array(newArraySize).value = NumericalCalcuration.SetBitField_UInt32(m_main_param_array(newArraySize).value, _
                                        m_main_param_array(newArraySize).sub_param_array(subNdx).value, _
                                        m_main_param_array(newArraySize).sub_param_array(subNdx).off_bits, _
                                        m_main_param_array(newArraySize).sub_param_array(subNdx).bit_count, _
                                        m_main_param_array(newArraySize).sub_param_array(subNdx).sign)
            m_DispListSize += 1
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Adds the sub for main number 120. If the file already loaded 120, a slot is appended to that
    ''' entry's sub array; otherwise a new hidden entry is created with one unsigned 4-bit sub,
    ''' range 0 to 1. In both cases the sub gets sub number 0.
    ''' </summary>
    Private Function setTuningSwitch() As Boolean
        Dim main_no As Integer
        Dim i_param As Integer = -1
        main_no = 120
        Dim newArraySize As Integer
        Dim subNdx As Integer
        Try
            ' A missing key throws KeyNotFoundException, which is ignored, so i_param stays -1 and
            ' the create branch is taken.
            i_param = m_main_no_to_array_ind(main_no)
        Catch ex As Exception
        End Try

        Try
            Dim display As Boolean = False

            If i_param <> -1 Then
                ' sub_total_num is used as the next free index, so this relies on it matching the
                ' sub array length. For example, with 3 subs the new sub goes to index 3 and the
                ' array grows to length 4.
                subNdx = m_main_param_array(i_param).sub_total_num
                ReDim Preserve m_main_param_array(i_param).sub_param_array(subNdx)
                m_main_param_array(i_param).sub_total_num += 1
                newArraySize = subNdx
            Else
                i_param = m_main_param_array.Length - 1
                i_param += 1
                ReDim Preserve m_main_param_array(i_param)
                m_main_param_array(i_param).sub_no_to_array_ind = New SortedList(Of UInt16, UInt16)
                m_main_param_array(i_param).main_no = main_no
                m_main_no_to_array_ind(m_main_param_array(i_param).main_no) = i_param
                m_main_param_array(i_param).display = display
                m_main_param_array(i_param).name = "PCL_RPP1_CONTROL_MODE_2"
                m_main_param_array(i_param).writable = True
                m_main_param_array(i_param).repowerPwr = False
                m_main_param_array(i_param).sub_total_num = 1
                m_main_param_array(i_param).word = &H10

                ReDim m_main_param_array(i_param).sub_param_array(0)
                newArraySize = 0
                subNdx = newArraySize
            End If
            With m_main_param_array(i_param).sub_param_array(subNdx)
                .sub_no = 0
                ' Sub number 0 is mapped to the new slot, replacing any mapping an existing sub 0
                ' had, so lookups of sub 0 on main 120 reach this sub from now on.
                m_main_param_array(i_param).sub_no_to_array_ind(.sub_no) = subNdx

                ' waveformDisplay is set True here regardless of what the file gave for this
                ' entry.
                m_main_param_array(i_param).waveformDisplay = True
                m_main_param_array(i_param).fineTuningDisplay = False

                .supportAmpVersion = "4.0.0.0"

                .bit_count = 4
                .off_bits = 0
                .sign = False
                .unit = "[-]"
                .value = 0
                .default_value = .value
                .upper_limit = 1
                .lower_limit = 0
                .change = True

                .item = ""
                .description = ""

            End With
            ' In the existing-entry case, the loaded main value is passed in as the starting word;
            ' for a new entry it is 0.
            m_main_param_array(i_param).value = NumericalCalcuration.SetBitField_UInt32(m_main_param_array(i_param).value, _
                                        m_main_param_array(i_param).sub_param_array(subNdx).value, _
                                        m_main_param_array(i_param).sub_param_array(subNdx).off_bits, _
                                        m_main_param_array(i_param).sub_param_array(subNdx).bit_count, _
                                        m_main_param_array(i_param).sub_param_array(subNdx).sign)
            m_DispListSize += 1
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes a user value file that read_param_xml can read. The root gets class_version, use
    ''' "user", the accepted instance version, the amplifier version from Form1 and the application
    ''' version. It then holds one main_param per writable entry that still has an enabled sub, with
    ''' a sub_param holding sub_no and value for each sub that is not disabled. Hidden entries are
    ''' included when writable. Shows a message and returns whether the save succeeded.
    ''' </summary>
    Public Function save_param_xml(ByVal fname_out As String) As Boolean
        Dim xdoc As New System.Xml.XmlDocument
        xdoc.LoadXml("<" & ParamerterSetXML_root_name & "></" & ParamerterSetXML_root_name & ">")

        Dim main_param As XmlElement,
            sub_param As XmlElement,
            value_elem As XmlElement
        Dim attr_collection As XmlAttributeCollection
        Dim attr As XmlAttribute
        '  xmlDeclaration
        Dim xmlDeclaration As XmlDeclaration = _
          xdoc.CreateXmlDeclaration("1.0", "UTF-8", Nothing)

        Dim root As XmlElement
        root = xdoc.DocumentElement

        ' The declaration is inserted before the root so that it heads the document.
        xdoc.InsertBefore(xmlDeclaration, root)
        ' root要素の属性
        attr = xdoc.CreateAttribute("class_version")
        attr.Value = ParamerterSet_class_version
        root.Attributes.Append(attr)

        attr = xdoc.CreateAttribute("use")
        attr.Value = ParamerterSet_use_user
        root.Attributes.Append(attr)

        attr = xdoc.CreateAttribute("instance_version")
        attr.Value = ParamerterSet_use_user_instance
        root.Attributes.Append(attr)

        attr = xdoc.CreateAttribute("amplifier_version")
        attr.Value = Form1.GetG3DriverSupportDriverVersion()
        root.Attributes.Append(attr)

        attr = xdoc.CreateAttribute("S-TUNE_version")
        attr.Value = My.Application.Info.Version.ToString
        root.Attributes.Append(attr)

        Dim ii As Integer,
            jj As Integer
        For ii = 0 To m_main_param_array.Length - 1
            If m_main_param_array(ii).writable = True Then
                ' GetMainParamDisable is True when every sub is disabled, so such entries are left
                ' out. It returns False when the lookup fails, which keeps the entry.
                If GetMainParamDisable(m_main_param_array(ii).main_no) Then
                    Continue For
                End If
                main_param = xdoc.CreateElement("main_param")
                root.AppendChild(main_param)

                attr_collection = main_param.Attributes
                attr = xdoc.CreateAttribute("main_no")
                attr.Value = m_main_param_array(ii).main_no
                attr_collection.Append(attr)
                attr = xdoc.CreateAttribute("writable")
                attr.Value = m_main_param_array(ii).writable.ToString
                attr_collection.Append(attr)
                attr = xdoc.CreateAttribute("repower_PWR")
                attr.Value = m_main_param_array(ii).repowerPwr.ToString
                attr_collection.Append(attr)
                attr = xdoc.CreateAttribute("name")
                attr.Value = m_main_param_array(ii).name
                attr_collection.Append(attr)

                ' Sub values are written as decimal text of the Int64 value. The main value itself
                ' is not written; read_param_xml rebuilds it from the subs.
                For jj = 0 To m_main_param_array(ii).sub_param_array.Length - 1
                    If m_main_param_array(ii).sub_param_array(jj).disable Then
                        Continue For
                    End If
                    sub_param = xdoc.CreateElement("sub_param")
                    main_param.AppendChild(sub_param)

                    attr_collection = sub_param.Attributes
                    attr = xdoc.CreateAttribute("sub_no")
                    attr.Value = m_main_param_array(ii).sub_param_array(jj).sub_no
                    attr_collection.Append(attr)

                    value_elem = xdoc.CreateElement("value")
                    value_elem.InnerText = m_main_param_array(ii).sub_param_array(jj).value
                    sub_param.AppendChild(value_elem)
                Next
            End If
        Next

        ' Only the file write is guarded; a failure shows the exception message and returns False.
        Try
            xdoc.Save(fname_out)
            MsgBox(My.Resources.MSG_ParamFileSave_SUCCESS, MsgBoxStyle.OkOnly, "HNC")
            Return True
        Catch ex As Exception
            MsgBox(My.Resources.MSG_ParamFileSave_FAILED & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "HNC")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Stores a sub value and its change flag without touching the main value or checking limits;
    ''' call UpdateMainParamBySubParam afterwards to keep the main word in step. Unknown numbers
    ''' throw KeyNotFoundException to the caller.
    ''' </summary>
    Public Sub SetSubParam(ByVal main_no As UInt16, _
                           ByVal sub_no As UInt32, _
                           ByVal sub_value As Int64, _
                           ByVal change As Boolean)
        Dim main_no_array As Integer = m_main_no_to_array_ind(main_no)
        Dim sub_no_array As Integer = m_main_param_array(main_no_array).sub_no_to_array_ind(sub_no)
        With m_main_param_array(main_no_array).sub_param_array(sub_no_array)
            .value = sub_value ' value
            .change = change
        End With
    End Sub
    ''' <summary>
    ''' Reapplies only the named sub, starting from the current main value, so the other fields keep
    ''' what they had.
    ''' </summary>
    Public Sub UpdateMainParamBySubParam(ByVal main_no As UInt16, _
                                         ByVal sub_no As UInt32)
        Dim main_no_array As Integer = m_main_no_to_array_ind(main_no)
        Dim sub_no_array As Integer = m_main_param_array(main_no_array).sub_no_to_array_ind(sub_no)
        m_main_param_array(main_no_array).value = NumericalCalcuration.SetBitField_UInt32(m_main_param_array(main_no_array).value, _
                        m_main_param_array(main_no_array).sub_param_array(sub_no_array).value, _
                        m_main_param_array(main_no_array).sub_param_array(sub_no_array).off_bits, _
                        m_main_param_array(main_no_array).sub_param_array(sub_no_array).bit_count, _
                        m_main_param_array(main_no_array).sub_param_array(sub_no_array).sign)
    End Sub

    ''' <summary>
    ''' Reapplies every sub, in array order, to the current main value, so one call brings the main
    ''' value in step after several SetSubParam calls.
    ''' </summary>
    Public Sub UpdateMainParamByAllSubParam(ByVal main_no As UInt16)
        Dim main_no_array As Integer = m_main_no_to_array_ind(main_no)
        Dim ii As Integer
        For ii = 0 To m_main_param_array(main_no_array).sub_param_array.Length - 1
            m_main_param_array(main_no_array).value = NumericalCalcuration.SetBitField_UInt32(m_main_param_array(main_no_array).value, _
                           m_main_param_array(main_no_array).sub_param_array(ii).value, _
                           m_main_param_array(main_no_array).sub_param_array(ii).off_bits, _
                           m_main_param_array(main_no_array).sub_param_array(ii).bit_count, _
                           m_main_param_array(main_no_array).sub_param_array(ii).sign)
        Next
    End Sub

    ''' <summary>
    ''' Returns True with the sub's value and change flag, or False when either number is unknown,
    ''' leaving the ByRef arguments as they were.
    ''' </summary>
    Public Function GetSubParam(ByVal main_no As UInt16, _
                                ByVal sub_no As UInt32, _
                                ByRef sub_value As Int64, _
                                ByRef change As Boolean) As Boolean
        Try
            Dim main_no_array As Integer = m_main_no_to_array_ind(main_no)
            Dim sub_no_array As Integer = m_main_param_array(main_no_array).sub_no_to_array_ind(sub_no)
            With m_main_param_array(main_no_array).sub_param_array(sub_no_array)
                sub_value = .value

                change = .change
            End With
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Replaces the whole main value without updating the subs; follow it with
    ''' UpdateSubParamByMainParam to spread the value into them. Returns False only for an unknown
    ''' main number.
    ''' </summary>
    Public Function SetMainParam(ByVal main_no As UInt16, _
                        ByVal main_value As UInt32) As Boolean
        Try
            Dim main_no_array As Integer = m_main_no_to_array_ind(main_no)

            m_main_param_array(main_no_array).value = main_value
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Inverse of the packing: each sub's value is recomputed from the main value by
    ''' GetBitField_UInt32 with that sub's off_bits, bit_count and sign. Change flags are left
    ''' untouched.
    ''' </summary>
    Public Sub UpdateSubParamByMainParam(ByVal main_no As UInt16)
        Dim main_no_array As Integer = m_main_no_to_array_ind(main_no)
        Dim value As UInt32 = m_main_param_array(main_no_array).value
        Dim ii As Integer
        For ii = 0 To m_main_param_array(main_no_array).sub_param_array.Length - 1
            With m_main_param_array(main_no_array).sub_param_array(ii)
                .value = NumericalCalcuration.GetBitField_UInt32(value, .off_bits, .bit_count, .sign)
            End With
        Next
    End Sub

    ''' <summary>
    ''' Sets the same change flag on every sub of the entry; unknown main numbers throw.
    ''' </summary>
    Public Sub SetMainParamChange(ByVal main_no As UInt16, ByVal change As Boolean)
        Dim main_no_array As Integer = m_main_no_to_array_ind(main_no)
        Dim ii As Integer
        For ii = 0 To m_main_param_array(main_no_array).sub_param_array.Length - 1
            m_main_param_array(main_no_array).sub_param_array(ii).change = change
        Next
    End Sub

    ''' <summary>
    ''' change comes back True if any sub is marked changed, and False for an entry with no subs.
    ''' </summary>
    Public Sub GetMainParam(ByVal main_no As UInt16, ByRef value As UInt32, ByRef change As Boolean)
        Dim main_no_array As Integer = m_main_no_to_array_ind(main_no)
        value = m_main_param_array(main_no_array).value
        change = False
        Dim ii As Integer
        For ii = 0 To m_main_param_array(main_no_array).sub_param_array.Length - 1
            change = change Or m_main_param_array(main_no_array).sub_param_array(ii).change
        Next
    End Sub

    ''' <summary>
    ''' Returns a copy of the structure, so assigning its fields does not alter the table. Its
    ''' sub_param_array and sub_no_to_array_ind are the same objects, though, and changes made
    ''' through them do alter it.
    ''' </summary>
    Public Function GetParamInfo(ByVal main_no As UInt16) As main_param_type
        Dim main_no_array As Integer = m_main_no_to_array_ind(main_no)
        Return m_main_param_array(main_no_array)
    End Function

    ''' <summary>
    ''' Returns the array itself, not a copy, so element changes made through it affect the table.
    ''' </summary>
    Public Function GetParamArray() As main_param_type()
        Return m_main_param_array
    End Function

    ''' <summary>
    ''' Main numbers in ascending order, as a read-only view of the map's keys.
    ''' </summary>
    Public Function GetMainNoList() As IList(Of UInt16)
        Return m_main_no_to_array_ind.Keys
    End Function

    ''' <summary>
    ''' Parses CurrentSubValueStr and returns in NewSubValue the value to keep. Text that does not
    ''' convert to Int64 gives default_value with a message; otherwise the number is clamped to
    ''' lower_limit..upper_limit, and a result equal to any exceptional value is then replaced by
    ''' default_value. correction is True whenever one of these replacements happens. For example,
    ''' with limits 0 and 2, input "5" gives 2; if 2 is also exceptional, the result becomes the
    ''' default. Unknown numbers throw before the Try.
    ''' </summary>
    Public Sub Validate(ByVal main_no As UInt16, ByVal sub_no As Integer, _
                        ByVal CurrentSubValueStr As String, ByRef NewSubValue As Int64, ByRef correction As Boolean)
        correction = False
        Dim ori_value As Int64
        Dim defaultValue As Int64
        Dim main_no_array As Integer = m_main_no_to_array_ind(main_no)
        Dim sub_no_array As Integer = m_main_param_array(main_no_array).sub_no_to_array_ind(sub_no)
        defaultValue = m_main_param_array(main_no_array).sub_param_array(sub_no_array).default_value
        Try
            ' Non-numeric text raises InvalidCastException and a number too large for Int64 raises
            ' OverflowException; each gets its own message below.
            ori_value = CType(CurrentSubValueStr, Int64)
        Catch ex As Exception
            NewSubValue = defaultValue
            correction = True
            ' The case is chosen by comparing the exception type's full name as text.
            Select Case ex.GetType().ToString()

                Case "System.OverflowException"
                    MsgBox("An overflow occurred.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Error")
                Case "System.InvalidCastException"
                    MsgBox("Invalid input value.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Error")
                Case Else
                    MsgBox(ex.GetType().ToString & vbCrLf & ex.Message, MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Error")
            End Select

            Return
        End Try
        Dim lower_limit As Int64
        Dim upper_limit As Int64
        lower_limit = m_main_param_array(main_no_array).sub_param_array(sub_no_array).lower_limit
        upper_limit = m_main_param_array(main_no_array).sub_param_array(sub_no_array).upper_limit
        If ori_value < lower_limit Then
            NewSubValue = lower_limit
            correction = True
        ElseIf ori_value > upper_limit Then
            NewSubValue = upper_limit
            correction = True
        Else
            NewSubValue = ori_value
        End If

        ' exceptional_value is Nothing when the file listed none, and the check is then skipped.
        ' The default put in its place is not itself clamped to the limits.
        If Not m_main_param_array(main_no_array).sub_param_array(sub_no_array).exceptional_value Is Nothing Then
            Dim len_exceptional_value As UInt16
            len_exceptional_value = m_main_param_array(main_no_array).sub_param_array(sub_no_array).exceptional_value.Length
            Dim ii2 As Integer
            For ii2 = 0 To len_exceptional_value - 1
                If NewSubValue = m_main_param_array(main_no_array).sub_param_array(sub_no_array).exceptional_value(ii2) Then
                    NewSubValue = defaultValue
                    correction = True
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Runs Validate on every sub of every entry, including appended ones. Each corrected value is
    ''' stored with change True and the main value is rebuilt. One message lists each change as
    ''' main_no, sub_no and old -&gt; new, and it is shown only if at least one change was made.
    ''' </summary>
    Public Sub ValidateAndModifyAll()

        Dim validateCorrection As Boolean
        Dim message As New Text.StringBuilder()

        message.Length = 0
        message.Append(My.Resources.MSG_ParamValueChange)
        Dim change As Boolean = False
        Dim main_no As UInt16
        Dim sub_no As Integer
        Dim ori_value As Int64
        Dim new_value As Int64
        Dim ii As Integer
        Dim jj As Integer

        For ii = 0 To m_main_param_array.Length - 1
            main_no = m_main_param_array(ii).main_no
            For jj = 0 To m_main_param_array(ii).sub_param_array.Length - 1
                sub_no = m_main_param_array(ii).sub_param_array(jj).sub_no

                ori_value = m_main_param_array(ii).sub_param_array(jj).value
                ' The Int64 value is passed where Validate expects a string and converted
                ' implicitly, so parsing succeeds here and only the limit and exceptional-value
                ' rules act.
                Validate(main_no, sub_no, ori_value, new_value, validateCorrection)
                If validateCorrection = True Then
                    SetSubParam(main_no, sub_no, new_value, True)
                    UpdateMainParamBySubParam(main_no, sub_no)
                    message.Append(vbCrLf & " Main_no:" & main_no & " Sub_no:" & sub_no & " Value: " & ori_value & " -> " & new_value)
                    If change = False Then
                        change = True
                    End If
                End If
            Next
        Next

        If change Then
            MsgBox(message.ToString(), MsgBoxStyle.OkOnly, "HNC")
        End If

    End Sub

    ''' <summary>
    ''' Clears existanceInFile on every sub; SetExintanceInFile sets it for a single sub.
    ''' </summary>
    Public Sub SetExistanceInFileNone()
        Dim ii As Integer
        Dim jj As Integer
        For ii = 0 To m_main_param_array.Length - 1
            For jj = 0 To m_main_param_array(ii).sub_param_array.Length - 1
                m_main_param_array(ii).sub_param_array(jj).existanceInFile = False
            Next
        Next
    End Sub

    ''' <summary>
    ''' Returns False instead of throwing when either number is unknown; the indexes are held as
    ''' UInt16 here.
    ''' </summary>
    Public Function SetExintanceInFile(ByVal MainNo As UInt16, ByVal SubNo As UInt16,
                                       ByVal existanceInFile As Boolean) As Boolean
        Try
            Dim main_no_array As UInt16 = m_main_no_to_array_ind(MainNo)
            Dim sub_no_array As UInt16 = m_main_param_array(main_no_array).sub_no_to_array_ind(SubNo)
            m_main_param_array(main_no_array).sub_param_array(sub_no_array).existanceInFile = existanceInFile
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same lookup rules as SetExintanceInFile; on failure existanceInFile is left as passed in.
    ''' </summary>
    Public Function GetExintanceInFile(ByVal MainNo As UInt16, ByVal SubNo As UInt16,
                                       ByRef existanceInFile As Boolean) As Boolean
        Try
            Dim main_no_array As UInt16 = m_main_no_to_array_ind(MainNo)
            Dim sub_no_array As UInt16 = m_main_param_array(main_no_array).sub_no_to_array_ind(SubNo)
            existanceInFile = m_main_param_array(main_no_array).sub_param_array(sub_no_array).existanceInFile
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Name without extension: "parameter_", then the date as two-digit year, month and day, an
    ''' underscore, and 24-hour hours, minutes and seconds.
    ''' </summary>
    Public Function DefaultParamformFileName(ByVal arg_date As Date) As String
        Return (ParamerterSet_type & "_" & Format(arg_date, "yyMMdd_HHmmss"))

    End Function
    ''' <summary>
    ''' Same timestamp pattern with the prefix "pointtable_".
    ''' </summary>
    Public Function DefaultPointTableParamformFileName(ByVal arg_date As Date) As String
        Return ("pointtable_" & Format(arg_date, "yyMMdd_HHmmss"))

    End Function
    ''' <summary>
    ''' 2 ^ bit is a Double, which And converts to an integer before masking. For example, data 519
    ''' with bit 3 gives 519 And 8 = 0, so False, while bit 9 gives 512 and True.
    ''' </summary>
    Public Function GetShowParamBit(ByVal data As UInt16, ByVal bit As Integer) As Boolean
        Return (data And (2 ^ bit)) > 0
    End Function

    ''' <summary>
    ''' Overrides a sub's limits from text and sets its description to help; item is replaced only
    ''' when desc is non-empty. Text that does not convert to Int64 throws, and lower_limit has
    ''' already changed if upper_limit fails.
    ''' </summary>
    Public Sub ChengeParameterContValue(ByVal main_no As UInt16, ByVal sub_no As UInt16, ByVal valueLower As String, ByVal valueUpper As String, ByVal desc As String, ByVal help As String)
        Dim main_no_array As Integer = m_main_no_to_array_ind(main_no)
        Dim sub_no_array As Integer = m_main_param_array(main_no_array).sub_no_to_array_ind(sub_no)
        m_main_param_array(main_no_array).sub_param_array(sub_no_array).lower_limit = CType(valueLower, Int64)
        m_main_param_array(main_no_array).sub_param_array(sub_no_array).upper_limit = CType(valueUpper, Int64)
        m_main_param_array(main_no_array).sub_param_array(sub_no_array).description = help
        If (desc <> String.Empty) Then
            m_main_param_array(main_no_array).sub_param_array(sub_no_array).item = desc
        End If
    End Sub

    ''' <summary>
    ''' A disabled sub is skipped by save_param_xml; when every sub of an entry is disabled, the
    ''' whole main_param is left out.
    ''' </summary>
    Public Sub SetSubParamDisable(ByVal main_no As UInt16, ByVal sub_no As UInt32, disable As Boolean)
        Dim main_no_array As Integer = m_main_no_to_array_ind(main_no)
        Dim sub_no_array As Integer = m_main_param_array(main_no_array).sub_no_to_array_ind(sub_no)
        m_main_param_array(main_no_array).sub_param_array(sub_no_array).disable = disable
    End Sub

    ''' <summary>
    ''' True only when every sub is disabled, and also for an entry with no subs, since result
    ''' starts True and the loop body never runs. Returns False for an unknown main number.
    ''' </summary>
    Public Function GetMainParamDisable(main_no As UInt16) As Boolean
        Dim result As Boolean = True
        Try
            Dim main_no_array As Integer = m_main_no_to_array_ind(main_no)
            Dim sub_no_array As Integer
            For sub_no_array = 0 To m_main_param_array(main_no_array).sub_param_array.Length - 1
                If m_main_param_array(main_no_array).sub_param_array(sub_no_array).disable = False Then
                    result = False
                    Exit For
                End If
            Next
        Catch ex As Exception
            Return False
        End Try
        Return result
    End Function
End Class
