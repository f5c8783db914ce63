Imports System.Globalization
Imports System.Threading

Public Class IoValueTests

    ''' <summary>
    ''' Entry 1 is an INPUT with logic_change True, and its ja item1 comes before the empty-lang
    ''' one. Entry 2 is an OUTPUT with no logic_change attribute. The class version is a parameter
    ''' so one test can pass a version the loader refuses.
    ''' </summary>
    Private Shared Function ContFile(ByVal classVersion As String) As String
        Return WriteFile("IOValue_Cont.xml", "<HPSDriverIOValueSet class_version=""" & classVersion & """>" &
            "<IOValue no=""1"" name=""SON"" direction=""INPUT"" logic_change=""True"">" &
            "<item1 lang=""ja"">JA name</item1><item1 lang="""">Name</item1><item2 lang="""">Jog name</item2>" &
            "<item3 lang="""">Content</item3><item4 lang="""">Jog content</item4></IOValue>" &
            "<IOValue no=""2"" name=""ALM"" direction=""OUTPUT""><item1 lang="""">Alarm</item1><item2 lang="""">Alarm</item2>" &
            "<item3 lang="""">Alarm</item3><item4 lang="""">Alarm</item4></IOValue></HPSDriverIOValueSet>")
    End Function

    <Fact>
    Public Sub NamesAndContentsFollowTheJogMode()
        Dim io As New IoValue(ContFile("1.0"))
        ' With 1 and 0 as the second and third arguments, the text comes from item1 and item3.
        ' With 0 and 3 it comes from item2 and item4, the jog texts.
        Assert.Equal("Name", io.GetIoName(1, 1, 0, IoValue.Direction_Input))
        Assert.Equal("Jog name", io.GetIoName(1, 0, 3, IoValue.Direction_Input))
        Assert.Equal("Content", io.GetIoContent(1, 1, 0, IoValue.Direction_Input))
        Assert.Equal("Jog content", io.GetIoContent(1, 0, 3, IoValue.Direction_Input))
        ' Lookups match on both number and direction, so an unknown number 9, or number 1 asked
        ' for as an output, gives "-".
        Assert.Equal("-", io.GetIoName(9, 1, 0, IoValue.Direction_Input))
        Assert.Equal("-", io.GetIoContent(1, 1, 0, IoValue.Direction_Output))
    End Sub

    <Fact>
    Public Sub ItemTextFollowsTheUICultureLanguage()
        ' The UI culture is restored in Finally so later tests on this thread keep the original
        ' culture.
        Dim culture As CultureInfo = Thread.CurrentThread.CurrentUICulture
        Try
            Thread.CurrentThread.CurrentUICulture = New CultureInfo("ja-JP")
            Assert.Equal("JA name", New IoValue(ContFile("1.0")).GetIoName(1, 1, 0, IoValue.Direction_Input))
            Thread.CurrentThread.CurrentUICulture = New CultureInfo("de-DE")
            ' No item has lang "de", so the empty-lang item is used.
            Assert.Equal("Name", New IoValue(ContFile("1.0")).GetIoName(1, 1, 0, IoValue.Direction_Input))
        Finally
            Thread.CurrentThread.CurrentUICulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub LogicChangeComesFromTheAttribute()
        Dim io As New IoValue(ContFile("1.0"))
        Assert.True(io.GetIoLogicChange(1, IoValue.Direction_Input))
        ' The attribute is missing on entry 2, so it reads as False.
        Assert.False(io.GetIoLogicChange(2, IoValue.Direction_Output))
    End Sub

    <Fact>
    Public Sub AnotherClassVersionThrows()
        ' Assert.Throws passes only for exactly Exception, not for a subclass of it.
        Assert.Throws(Of Exception)(Function() New IoValue(ContFile("2.0")))
    End Sub
End Class
