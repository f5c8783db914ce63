''' <summary>
''' Checks motor display names read from a small type file, and driver names built from two code
''' strings.
''' </summary>
Public Class MotorTypeTests

    Private ReadOnly m_MotorType As New MotorType(WriteFile("MotorType.xml",
        "<SflagMotorType class_version=""1.0""><code name=""M1"" display=""Motor 1"" /><code name=""M2"" display=""Motor 2"" /></SflagMotorType>"))

    <Fact>
    Public Sub MotorNameComesFromTheFileOrStarsForAnUnknownCode()
        Assert.Equal("Motor 2", m_MotorType.GetMotorName("M2"))
        ' An unknown code gives eleven asterisks instead of an error.
        Assert.Equal("***********", m_MotorType.GetMotorName("M9"))
    End Sub

    <Fact>
    Public Sub DriverNameIsDAAndFiveCharacters()
        ' Pairs 01 12 03 (04) 05 06 (07) (08): the fourth, seventh and eighth are skipped.
        Assert.Equal("DA1C356", m_MotorType.GetDriverName("01120304", "05060708"))
        ' Codes too short to supply every pair give "DA" followed by five asterisks.
        Assert.Equal("DA*****", m_MotorType.GetDriverName("0112", "0304"))
    End Sub
End Class
