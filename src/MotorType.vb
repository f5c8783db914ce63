' Reads a versioned XML list of motor codes with display names, and builds a driver name string
' from two code strings. The constructor loads the list once, and GetMotorName scans it by code.
' GetDriverName works only on its arguments and the class constants.
Option Explicit On

Imports System.Xml
Imports System.Globalization

Public Class MotorType
    Public Structure MotorTypeInfo
        Public name As String
        Public display As String
    End Structure

    ''' <summary>
    ''' Entries in file order; GetMotorName returns the first one whose name equals the code.
    ''' </summary>
    Private m_MotorTypeInfoArry() As MotorTypeInfo
    Private Const MotorTypeXML_root_name As String = "SflagMotorType"


    Private Const m_ContFileVer As String = "1.0"
    Private m_ListSize As UInt32 = 0

    Public Sub New(ByVal ContFileName As String)

        ReadMotorTypeInfo(ContFileName)
    End Sub

    ''' <summary>
    ''' The root must carry class_version equal to m_ContFileVer and contain at least one code
    ''' element at any depth; otherwise an exception is thrown. A code element missing name or
    ''' display makes reading InnerText throw.
    ''' </summary>
    Private Sub ReadMotorTypeInfo(ByVal ContFileName As String)
        Dim xmlDocument As New XmlDocument
        Dim i As Integer

        '=============================================================================
        'Initialize
        '-----------------------------------------------------------------------------
        Dim workword As String

        m_ListSize = 0
        xmlDocument.Load(ContFileName)

        Dim rootelement As XmlElement = xmlDocument.DocumentElement

        workword = rootelement.SelectNodes("@class_version")(0).InnerText
        If workword <> m_ContFileVer Then
            Throw New System.Exception("SflagMotorType:'class_version' is different.")
        End If
        If (rootelement.HasChildNodes = True) Then
            Dim nodeList As XmlNodeList = rootelement.GetElementsByTagName("code")

            If (nodeList.Count = 0) Then
                Throw New Exception("MotorType_Info File doesn't have 'code'node.")
            End If

            For i = 0 To nodeList.Count - 1
                Dim xmlNode As XmlNode = nodeList.Item(i)
                m_ListSize += 1
                ReDim Preserve m_MotorTypeInfoArry(CInt(m_ListSize - 1))
                m_MotorTypeInfoArry(i).name = xmlNode.SelectNodes("@name")(0).InnerText
                m_MotorTypeInfoArry(i).display = xmlNode.SelectNodes("@display")(0).InnerText
            Next
        Else
            Throw New Exception("Root element doesn't have ChildNodes.")
        End If
    End Sub

    ''' <summary>
    ''' Returns the display text of the first entry whose name equals code, or Unknown_Motor when
    ''' none does.
    ''' </summary>
    Public Function GetMotorName(ByVal code As String) As String
        Dim retName As String = Unknown_Motor
        Dim infoMotor As MotorTypeInfo

        For Each infoMotor In m_MotorTypeInfoArry
            If (infoMotor.name = code) Then
                retName = infoMotor.display
                Exit For
            End If
        Next

        Return retName
    End Function

    ' 電子銘板に入力桁数不足があり、処理を追実施
    Public Function GetDriverName(ByVal code1 As String, ByVal code2 As String) As String
        Dim work_byte() As Byte = New Byte() {}
        Dim buff As String = code1 & code2
        Dim cnt As Integer
        Dim idx As UInt16
        Dim char_wk As Byte
        Dim adjValue_wk As Byte
        Dim ret_Str As String = String.Empty
        Dim strlen As Integer
        Dim value As Boolean

        strlen = buff.Length
        cnt = 0

        ' 入力値の文字列数が必要数に未満の場合、Unknown Driver値を返却
        If strlen <> 16 Then
            ' Any other total length, including two empty codes, yields the prefix followed by
            ' Unknown_Driver.
            Return Heder_DriverName & Unknown_Driver
        End If

        For i As Integer = 0 To strlen - 1 Step 2
            ' Byte.TryParse reads the pair as a decimal number, so hex text such as "1A" fails and
            ' is treated as 0.
            value = Byte.TryParse(buff.Substring(i, 2), char_wk)
            If value = False Then
                char_wk = 0
            End If
            cnt += 1
            ' 4番目、7番目、8番目の文字を読み飛ばす。
            If cnt = 4 Or cnt = 7 Or cnt = 8 Then
                Continue For
            End If
            adjValue_wk = &H30 ' 0 - 9 : Key4bitの最下限CharCode = &H30
            If char_wk > 9 Then ' 10 -15  ' A - F 
                adjValue_wk = &H37 '10進 55(10進 65(A)-10(key))
            End If

            ' idx starts at zero and grows once per kept pair, so the array ends with five bytes
            ' in pair order.
            ReDim Preserve work_byte(idx)
            work_byte(idx) = char_wk + adjValue_wk

            idx += 1US
        Next
        ' The collected bytes are decoded as UTF-8 to form the name that follows the prefix.
        ret_Str = System.Text.Encoding.UTF8.GetString(work_byte)

        ' 文字抜け対策
        If ret_Str = String.Empty Then
            ret_Str = Unknown_Driver
        End If

        Return (Heder_DriverName & ret_Str)
    End Function
    Public Const Unknown_Motor As String = "***********"

    ''' <summary>
    ''' Prefix placed before every result of GetDriverName, including the unknown cases.
    ''' </summary>
    Public Const Heder_DriverName As String = "DA"
    Public Const Unknown_Driver As String = "*****"
End Class
