''' <summary>
''' Checks the fixed list of monitor value numbers, index lookup by number, and that raw words are
''' read as signed 32-bit values.
''' </summary>
Public Class MonitorStatValueTests

    Private ReadOnly m_Monitor As New MonitorStatValue()

    <Fact>
    Public Sub ValuesAreListedAndFoundByNumber()
        Assert.Equal({65US, 288US, 298US}, m_Monitor.GetStateValueNoList())
        Assert.Equal(1, m_Monitor.GetArrayInd(288))
        ' A number not in the list gives -1, not an exception.
        Assert.Equal(-1, m_Monitor.GetArrayInd(1))
        Dim info As MonitorStatValue.StateValueInfoType
        Assert.True(m_Monitor.GetStateValueInfo(298, info))
        Assert.Equal(298US, info.no)
    End Sub

    <Fact>
    Public Sub ValuesAreReadAsSigned32Bit()
        ' &HFFFFFFFF is read as -1, while &H7FFFFFFF stays the largest positive Int32.
        Assert.Equal(-1L, m_Monitor.Unsigned_To_SignConsidered(288, &HFFFFFFFFUI))
        Assert.Equal("-1", m_Monitor.GetFormattingString(65, &HFFFFFFFFUI))
        Assert.Equal("2147483647", m_Monitor.GetFormattingString(65, &H7FFFFFFFUI))
    End Sub
End Class
