''' <summary>
''' Bit-field helpers for the 32-bit parameter and monitor words.
''' </summary>
Public Class NumericalCalcuration

    ''' <summary>
    ''' Returns bit_count bits of value from bit off_bits. With sign and the field's top bit set,
    ''' the field is read as two's complement.
    ''' </summary>
    Public Shared Function GetBitField_UInt32(ByVal value As UInt32, ByVal off_bits As UInt32, ByVal bit_count As UInt32, ByVal sign As Boolean) As Int64
        Dim field As Int64 = (CLng(value) >> CInt(off_bits)) And FieldMask(bit_count)
        If sign And bit_count > 0 AndAlso (field >> CInt(bit_count - 1)) = 1 Then
            field -= (1L << CInt(bit_count))
        End If
        Return field
    End Function

    ''' <summary>
    ''' Returns word with the field at off_bits replaced by the low bit_count bits of value. A
    ''' negative value goes in as two's complement. Other bits are unchanged.
    ''' </summary>
    Public Shared Function SetBitField_UInt32(ByVal word As UInt32, ByVal value As Int64, ByVal off_bits As UInt32, ByVal bit_count As UInt32, ByVal sign As Boolean) As UInt32
        Dim mask As Int64 = FieldMask(bit_count) << CInt(off_bits)
        Return CUInt((CLng(word) And Not mask And &HFFFFFFFFL) Or ((value << CInt(off_bits)) And mask))
    End Function

    ''' <summary>
    ''' The low bits of value as 0/1 digits, most significant first; with separate, a space stands
    ''' between groups of four digits.
    ''' </summary>
    Public Shared Function toBinString(ByVal value As UInt32, ByVal bits As Integer, ByVal separate As Boolean) As String
        Dim text As New System.Text.StringBuilder
        For bit As Integer = bits - 1 To 0 Step -1
            text.Append(If(((value >> bit) And 1UI) = 1UI, "1", "0"))
            If separate And bit > 0 And bit Mod 4 = 0 Then
                text.Append(" ")
            End If
        Next
        Return text.ToString()
    End Function

    Private Shared Function FieldMask(ByVal bit_count As UInt32) As Int64
        Return (1L << CInt(bit_count)) - 1L
    End Function
End Class
