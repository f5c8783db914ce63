Public Class IoPresetTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of the class for every test, so each test gets a fresh folder
    ''' and its own copy of the preset files.
    ''' </summary>
    Private ReadOnly m_Folder As String = NewFolder()
    Private ReadOnly m_Io As IoValue

    Public Sub New()
        ' The only entry is number 1, INPUT. All of its items have an empty lang, which the
        ' IoValue tests show is the text used when no language matches.
        File.WriteAllText(Path.Combine(m_Folder, "IOValue_Cont.xml"),
                          "<HPSDriverIOValueSet class_version=""1.0""><IOValue no=""1"" name=""SON"" direction=""INPUT"">" &
                          "<item1 lang="""">Servo on</item1><item2 lang="""">Servo on</item2><item3 lang="""">On</item3><item4 lang="""">On</item4></IOValue></HPSDriverIOValueSet>")
        ' Standard has mode 0 and no amp_version. Current has mode 2 and the form's own 4.0.0.0.
        ' Future has mode 1 and 5.0.0.0.
        WritePreset("IOValue_Preset_Standard.xml", 0, Nothing, "Standard")
        WritePreset("IOValue_Preset_Current.xml", 2, "4.0.0.0", "Current")
        WritePreset("IOValue_Preset_Future.xml", 1, "5.0.0.0", "Future")
        m_Io = New IoValue(Path.Combine(m_Folder, "IOValue_Cont.xml"), m_Folder)
        DefaultForm1("4.0.0.0")
    End Sub

    ''' <summary>
    ''' The name with lang "xx" comes first and the empty-lang name second. Lookups report
    ''' presetName, so the empty-lang entry is the name that counts. Port 1 is an INPUT in bits 0 to
    ''' 7 with logic 0; port 2 is an OUTPUT in bits 8 to 15 with logic 1. The amp_version attribute
    ''' is written only when a version is given, with a leading space so the start tag stays well
    ''' formed.
    ''' </summary>
    Private Sub WritePreset(ByVal name As String, ByVal operationalMode As Integer, ByVal ampVersion As String, ByVal presetName As String)
        File.WriteAllText(Path.Combine(m_Folder, name), String.Format(
            "<HPSDriverIOPreset class_version=""1.0"" control_mode=""1"" command_mode=""0"" operational_mode=""{0}""{1}>" &
            "<name lang=""xx"">Other</name><name lang="""">{2}</name>" &
            "<sub_state sub_no=""0"" direction=""INPUT"" port_no=""1"" logic=""0"" off_bits=""0"" bit_count=""8"" sign=""False"" />" &
            "<sub_state sub_no=""1"" direction=""OUTPUT"" port_no=""2"" logic=""1"" off_bits=""8"" bit_count=""8"" sign=""False"" />" &
            "</HPSDriverIOPreset>", operationalMode, If(ampVersion Is Nothing, "", " amp_version=""" & ampVersion & """"), presetName))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Assigning Nothing to a My.Forms property disposes the default instance, so the version
        ' set here does not carry over into other tests.
        Global.BelteTix.My.MyProject.Forms.Form1 = Nothing
    End Sub

    <Fact>
    Public Sub PresetLookupsFollowModesNamesAndTheAmplifierVersion()
        ' The names are sorted because the test does not depend on the order they come back in.
        Dim names As String() = m_Io.GetPresetNames(1, 0)
        Array.Sort(names)
        Assert.Equal({"Current", "Standard"}, names)
        ' When no preset matches, the result is a single "-" rather than an empty array.
        Assert.Equal({"-"}, m_Io.GetPresetNames(2, 0))
        Assert.Equal(2US, m_Io.GetPresetOperationalMode(1, 0, "Current"))
        Assert.Equal({1US, 2US}, m_Io.GetPresetValueList(1, 0, "Standard").Select(Function(s) s.port_no))
    End Sub

    <Fact>
    Public Sub CollationMatchesOnlyTheSamePortsAndLogics()
        Dim presetName As String = "none"
        ' Logics {0, 0} match neither preset, because both have logic 1 on port 2. On failure the
        ' ByRef name is left as it was.
        Assert.False(m_Io.CollationPresetValue(1, 0, {1US, 2US}, {0US, 0US}, presetName))
        Assert.Equal("none", presetName)
        ' Standard is reported even though Current has the same ports and logics.
        Assert.True(m_Io.CollationPresetValue(1, 0, {1US, 2US}, {0US, 1US}, presetName))
        Assert.Equal("Standard", presetName)
    End Sub

    <Fact>
    Public Sub BasePresetIsACopy()
        Dim basePreset As IoPreset = m_Io.GetBasePreset(1, 0)
        Assert.Equal("Standard", basePreset.GetPresetName())
        ' Changing the returned preset's port to 9 leaves the stored Standard at port 1. This
        ' shows GetBasePreset hands out a copy.
        basePreset.m_IOPresetInfo.subStateArray(0).port_no = 9
        Assert.Equal(1US, m_Io.GetPresetValueList(1, 0, "Standard")(0).port_no)
    End Sub

    <Fact>
    Public Sub UserPresetIsSavedAndReadBackReplacingTheEarlierOne()
        Dim userPreset As IoPreset = m_Io.GetBasePreset(1, 0)
        userPreset.m_IOPresetInfo.name = "Mine"
        ' The default name is "IoSetting_" followed by the two-digit year, month and day, an
        ' underscore, and the hours, minutes and seconds. The test adds ".xml" itself.
        Dim firstFile As String = Path.Combine(NewFolder(), m_Io.DefaultIOUserPresetFileName(New DateTime(2026, 12, 15, 9, 5, 7)) & ".xml")
        Assert.EndsWith("IoSetting_261215_090507.xml", firstFile)
        Assert.True(m_Io.SaveUserPresetValue(firstFile, userPreset))
        ' Reading the file back adds the preset under its saved name, with the base preset's ports
        ' 1 and 2.
        m_Io.GetUserPresetValue(firstFile)
        Assert.Contains("Mine", m_Io.GetPresetNames(1, 0))
        Assert.Equal({1US, 2US}, m_Io.GetPresetValueList(1, 0, "Mine").Select(Function(s) s.port_no))

        userPreset.m_IOPresetInfo.name = "Mine2"
        Dim secondFile As String = Path.Combine(NewFolder(), "second.xml")
        m_Io.SaveUserPresetValue(secondFile, userPreset)
        ' Reading a second user file replaces the first: Mine2 is listed and Mine is gone.
        m_Io.GetUserPresetValue(secondFile)
        Assert.Contains("Mine2", m_Io.GetPresetNames(1, 0))
        Assert.DoesNotContain("Mine", m_Io.GetPresetNames(1, 0))
    End Sub

    <Fact>
    Public Sub UserPresetIsAddedWhenTheFolderHoldsNoPresets()
        ' The preset folder is new and empty, so the user preset read below becomes the only name.
        Dim io As New IoValue(Path.Combine(m_Folder, "IOValue_Cont.xml"), NewFolder())
        Dim userFile As String = Path.Combine(NewFolder(), "user.xml")
        Dim userPreset As IoPreset = m_Io.GetBasePreset(1, 0)
        userPreset.m_IOPresetInfo.name = "Mine"
        m_Io.SaveUserPresetValue(userFile, userPreset)
        io.GetUserPresetValue(userFile)
        Assert.Equal({"Mine"}, io.GetPresetNames(1, 0))
    End Sub

    <Fact>
    Public Sub SavingAUserPresetFailsForNothingOrAnUnwritableFile()
        Assert.False(m_Io.SaveUserPresetValue(Path.Combine(NewFolder(), "none.xml"), Nothing))
        ' The "missing" folder is never created, so the write fails and the call returns False
        ' instead of throwing.
        Assert.False(m_Io.SaveUserPresetValue(Path.Combine(NewFolder(), "missing", "preset.xml"), m_Io.GetBasePreset(1, 0)))
    End Sub
End Class
