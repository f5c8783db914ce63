' Holds a fixed table of three monitored state values, each with a number, a bit width, a sign
' flag and a bit-field flag, and turns raw 32-bit readings into display text. The constructor
' builds the table and a map from value number to table index. The lookups go through that map,
' and GetFormattingString chooses either a signed decimal rendering or a binary-string rendering
' for each value.
Option Explicit On 

Public Class MonitorStatValue
    Dim m_StateValueInfoArray() As StateValueInfoType
    Dim m_DispListSize As UInt32 = 0


    ''' <summary>
    ''' Number-to-index map. SortedList keeps its keys ascending, so GetStateValueNoList returns
    ''' numbers in ascending order, not table order.
    ''' </summary>
    Dim m_ValueNo_To_ArrayInd As New SortedList(Of UInt16, UInt16)


#Region "Definition of Numeric variables"
    ''' <summary>
    ''' bits is passed as the width to the NumericalCalcuration helpers; sign and bitField choose
    ''' how GetFormattingString renders the value.
    ''' </summary>
    Public Structure StateValueInfoType
        Public no As UInt16
        Public bits As bitCountType
        Public sign As Boolean
        Public bitField As Boolean
        Public Sub New(ByVal argNo As UInt16, ByVal argBits As bitCountType, ByVal argSign As Boolean, ByVal argBitField As Boolean)
            no = argNo
            bits = argBits
            sign = argSign
            bitField = argBitField
        End Sub
    End Structure


    Public Enum bitCountType As Integer
        bitCount16 = 16
        bitCount32 = 32
    End Enum

#End Region

#Region "Member functions"

#Region "Math utilities"

#Region "bit Field utility"

#End Region

#End Region

#Region "OfOBJ"

#End Region

#Region "Members related gui"
#End Region

#Region "Delegate utilities"

#End Region


#End Region


    Private Const LOGCONFIG_LOWERLIMIT_RESERVE As Integer = 200US '200ms
    Private Const LOGCONFIG_UPPERLIMIT_RESERVE As Integer = 1000US  '1000ms
    Private Const LOGCONFIG_VALUE_RESERVE As Integer = 50US         '50ms

    Public Sub New()
        InitMonitorStatValue()
        Return
    End Sub

    ''' <summary>
    ''' m_DispListSize is set to match the three table entries. Each entry's number is then mapped
    ''' to its index, and a repeated number would keep the later index.
    ''' </summary>
    Private Sub InitMonitorStatValue()
        m_DispListSize = 3
        m_StateValueInfoArray = New StateValueInfoType() _
        {New StateValueInfoType(65, bitCountType.bitCount32, True, False), _
        New StateValueInfoType(288, bitCountType.bitCount32, True, False), _
        New StateValueInfoType(298, bitCountType.bitCount32, True, False)}
        For ind As Integer = 0 To m_StateValueInfoArray.Length - 1
            m_ValueNo_To_ArrayInd(m_StateValueInfoArray(ind).no) = CUShort(ind)
        Next

        Return
    End Sub

    ''' <summary>
    ''' Returns a read-only view of the map's keys, not a separate copy.
    ''' </summary>
    Public Function GetStateValueNoList() As IList(Of UInt16)
        Return (m_ValueNo_To_ArrayInd.Keys)
    End Function

    Public ReadOnly Property GetStateValueInfoArray() As StateValueInfoType()
        Get
            Return m_StateValueInfoArray
        End Get
    End Property

    ''' <summary>
    ''' Returns -1 for an unknown number instead of throwing; GetStateValueInfo relies on this.
    ''' </summary>
    Public Function GetArrayInd(ByVal StateValueNo As UInt16) As Int32
        If (m_ValueNo_To_ArrayInd.ContainsKey(StateValueNo) = False) Then
            Return -1
        End If

        Return m_ValueNo_To_ArrayInd.Item(StateValueNo)
    End Function

    ''' <summary>
    ''' Copies the table entry into StateValueInfo and returns True. For an unknown number the
    ''' argument is left unchanged and False is returned.
    ''' </summary>
    Public Function GetStateValueInfo(ByVal StateValueNo As UInt16, ByRef StateValueInfo As StateValueInfoType) As Boolean
        Dim ind As Int32 = GetArrayInd(StateValueNo)
        If (ind >= 0) Then


            StateValueInfo = m_StateValueInfoArray(ind)
            Return True
        End If

        Return False
    End Function

    ' pre-cond: bitFieldを対象としない
    Public Function Unsigned_To_SignConsidered(ByVal StateValueNo As UInt16, ByVal StateValue_UInt32 As UInt32) As Int64
        ' Unlike GetArrayInd, this reads the map directly, so an unknown number throws
        ' KeyNotFoundException.
        Dim ind As Int32 = m_ValueNo_To_ArrayInd.Item(StateValueNo)
        With m_StateValueInfoArray(ind)
            Return NumericalCalcuration.GetBitField_UInt32(StateValue_UInt32, _
                                        0, _
                                        CType(.bits, UInt32), _
                                        .sign)
        End With
    End Function

    ''' <summary>
    ''' Values that are not bit fields go through Unsigned_To_SignConsidered and print as a decimal
    ''' Int64. Bit fields are passed with their width to NumericalCalcuration.toBinString. Both
    ''' paths throw KeyNotFoundException for a number not in the table.
    ''' </summary>
    Public Function GetFormattingString(ByVal StateValueNo As UInt16, ByVal StateValue_UInt32 As UInt32) As String
        Dim ind As Int32 = m_ValueNo_To_ArrayInd.Item(StateValueNo)
        With m_StateValueInfoArray(ind)


            If (.bitField = False) Then
                Return Unsigned_To_SignConsidered(StateValueNo, StateValue_UInt32).ToString()
            Else

                Return NumericalCalcuration.toBinString(StateValue_UInt32, CInt(.bits), False)
            End If
        End With
    End Function

End Class
