Imports System.Xml

Public Class ParametersTests
    Implements IDisposable

    ''' <summary>
    ''' Clears the default Form1 so any state these tests leave on it is disposed.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Global.BelteTix.My.MyProject.Forms.Form1 = Nothing
    End Sub

    <Fact>
    Public Sub LoadAddsTheBuiltInEntries()
        ' Both constructor forms are expected to add the built-in 112, 128 and 466 to the file's
        ' own numbers. The list comes back sorted.
        For Each params As Parameters In {New Parameters(ContFile()), New Parameters(ContFile(), True)}
            Assert.Equal({120US, 112US, 128US, 200US, 201US, 202US, 203US, 466US}.OrderBy(Function(n) n), params.GetMainNoList())
            Assert.Equal(10, params.GetDispListSize)
            ' Main 120 from the file takes the tuning switch as a second sub parameter.
            Assert.Equal(2, params.GetParamInfo(120).sub_param_array.Length)
            Assert.Equal(2US, params.GetParamInfo(120).sub_total_num)
        Next
    End Sub

    <Fact>
    Public Sub MissingDefinitionsFileIsReportedAndLeavesTheBuiltInEntries()
        Using driver As New UiDriver()
            ' The failure is reported in a message box, which UiDriver collects. After it, only
            ' the built-in entries remain, and 120 is one of them.
            Dim params As New Parameters(Path.Combine(NewFolder(), "none.xml"))
            Assert.StartsWith("The parameter definition file could not be loaded.", driver.Messages.Single())
            Assert.Equal({112US, 120US, 128US, 466US}, params.GetMainNoList())
        End Using
    End Sub

    <Fact>
    Public Sub PointTableLoadHasNoBuiltInEntriesAndStartsUnchanged()
        ' With the third argument True, built-ins such as 112 are left out and the display list
        ' shrinks to 6. Main 200 packs its defaults: 1 in bits 0 to 3 and -1 as &HF in bits 4 to 7
        ' give &HF1.
        Dim params As New Parameters(ContFile(), False, True)
        Dim word As UInteger
        Dim change As Boolean = True
        Assert.DoesNotContain(112US, params.GetMainNoList())
        Assert.Equal(6, params.GetDispListSize)
        params.GetMainParam(200, word, change)
        Assert.Equal(&HF1UI, word)
        Assert.False(change)
    End Sub

    <Fact>
    Public Sub UserFileIsReadUnlessItsVersionIsUnknownAndUnknownNumbersAreReported()
        Dim params As New Parameters(ContFile())
        Dim word As UInteger
        Using driver As New UiDriver()
            ' Version 9.9 is refused as a whole, so 202 keeps its default of 10.
            params.read_param_xml(ParamFile("user", "9.9", UserValue(202, 0, "20")))
            Assert.Equal({"S-FLAG_AmplifierPramerterSet:instance_version: does not match."}, driver.Messages)
            Assert.Equal(10L, SubValue(params, 202, 0))

            ' Version 10.2 is accepted. Unknown main 999 is reported while the other values still
            ' load. Sub 0 of 200 becomes 7, and sub 1 stays &HF, giving &HF7.
            params.read_param_xml(ParamFile("user", "10.2", UserValue(999, 0, "1"), UserValue(200, 0, "7")))
            Assert.Equal("Parameter MainNo:999 SubNo:0" & vbCrLf & "The parameter could not be read.", driver.Messages(1))
        End Using
        params.GetMainParam(200, word, False)
        Assert.Equal(&HF7UI, word)
    End Sub

    <Fact>
    Public Sub DisabledAndNotWritableParametersAreLeftOutOfTheSavedFile()
        Dim params As New Parameters(ContFile())
        Dim fileName As String = Path.Combine(NewFolder(), "saved.xml")
        ' 200 still has an enabled sub, so it stays enabled. 202's only sub is disabled, which
        ' disables the main itself. An unknown number 999 reads as not disabled.
        params.SetSubParamDisable(200, 1, True)
        Assert.False(params.GetMainParamDisable(200))
        params.SetSubParamDisable(202, 0, True)
        Assert.True(params.GetMainParamDisable(202))
        Assert.False(params.GetMainParamDisable(999))
        params.SetSubParam(200, 0, 9, True)
        Using driver As New UiDriver()
            Assert.True(params.save_param_xml(fileName))
        End Using

        Dim saved As New XmlDocument()
        saved.Load(fileName)
        Dim mains As IEnumerable(Of String) = saved.SelectNodes("//main_param/@main_no").Cast(Of XmlNode).Select(Function(n) n.Value)
        ' 202 is dropped as disabled and 203 as not writable. The file's own entries keep their
        ' order, followed by the built-in ones.
        Assert.Equal({"200", "201", "120", "112", "128", "466"}, mains)
        ' Only the enabled sub 0 of 200 is written.
        Assert.Equal(1, saved.SelectNodes("//main_param[@main_no='200']/sub_param").Count)

        Dim readBack As New Parameters(ContFile())
        readBack.read_param_xml(fileName)
        Assert.Equal(9L, SubValue(readBack, 200, 0))
    End Sub

    <Fact>
    Public Sub ValidateClampsAndReplacesExceptionalAndInvalidValuesByTheDefault()
        Dim params As New Parameters(ContFile())
        Dim value As Long
        Dim correction As Boolean
        ' Each entry is the input, the expected value and the expected correction flag. -5 is
        ' raised to the lower limit 0, and 150 is cut to the upper limit 100. The exceptional 50
        ' becomes the default 10. 42 is in range and left as it is.
        For Each entry As String() In {New String() {"-5", "0", "True"}, New String() {"150", "100", "True"}, New String() {"50", "10", "True"}, New String() {"42", "42", "False"}}
            params.Validate(202, 0, entry(0), value, correction)
            Assert.Equal({entry(1), entry(2)}, {CStr(value), CStr(correction)})
        Next
        Using driver As New UiDriver()
            ' Non-numeric input is reported, then replaced by the default 10 and flagged as
            ' corrected.
            params.Validate(202, 0, "abc", value, correction)
            Assert.Equal({"Invalid input value."}, driver.Messages)
        End Using
        Assert.Equal(10L, value)
        Assert.True(correction)
    End Sub

    <Fact>
    Public Sub ValidateAndModifyAllCorrectsPacksAndListsInOneMessage()
        Dim params As New Parameters(ContFile())
        Dim word As UInteger
        ' 20 is above sub 0's upper limit of 15, and 150 is above 202's limit of 100.
        params.SetSubParam(200, 0, 20, False)
        params.SetSubParam(202, 0, 150, False)
        Using driver As New UiDriver()
            ' One call corrects both values and lists them in a single message. It packs 202's
            ' corrected 100 into its main word and marks 200 sub 0 as changed.
            params.ValidateAndModifyAll()
            Assert.Equal({"These parameter values were out of range and have been corrected:" &
                          vbCrLf & " Main_no:200 Sub_no:0 Value: 20 -> 15" &
                          vbCrLf & " Main_no:202 Sub_no:0 Value: 150 -> 100"}, driver.Messages)
        End Using
        params.GetMainParam(202, word, False)
        Assert.Equal(100UI, word)
        Dim change As Boolean
        params.GetSubParam(200, 0, 0, change)
        Assert.True(change)
    End Sub

    <Fact>
    Public Sub ContValuesChangeLimitsAndTexts()
        Dim params As New Parameters(ContFile())
        Dim value As Long
        ' New limits of 5 to 60 replace 0 to 100, so Validate now cuts 70 to 60 and raises 1 to 5.
        params.ChengeParameterContValue(202, 0, "5", "60", "Desc", "Help")
        params.Validate(202, 0, "70", value, False)
        Assert.Equal(60L, value)
        params.Validate(202, 0, "1", value, False)
        Assert.Equal(5L, value)
        ' With empty texts the item keeps "Desc", but the description becomes empty.
        params.ChengeParameterContValue(202, 0, "5", "60", "", "")
        Assert.Equal({"Desc", ""}, {params.GetParamInfo(202).sub_param_array(0).item, params.GetParamInfo(202).sub_param_array(0).description})
    End Sub

    <Fact>
    Public Sub ExistenceInFileIsKeptForKnownNumbersOnly()
        Dim params As New Parameters(ContFile())
        Dim exists As Boolean
        ' Setting and getting both return True only for known main and sub numbers.
        ' SetExistanceInFileNone clears every flag.
        Assert.True(params.SetExintanceInFile(200, 1, True))
        Assert.True(params.GetExintanceInFile(200, 1, exists))
        Assert.True(exists)
        params.SetExistanceInFileNone()
        params.GetExintanceInFile(200, 1, exists)
        Assert.False(exists)
        Assert.False(params.SetExintanceInFile(999, 0, True))
        Assert.False(params.GetExintanceInFile(200, 9, exists))
    End Sub

    <Fact>
    Public Sub DefaultFileNamesCarryTheTime()
        Dim params As New Parameters(ContFile())
        Dim time As New Date(2026, 12, 15, 9, 5, 7)
        ' Both names use the same yyMMdd_HHmmss stamp as the user preset name, after their own
        ' prefixes.
        Assert.Equal("parameter_261215_090507", params.DefaultParamformFileName(time))
        Assert.Equal("pointtable_261215_090507", params.DefaultPointTableParamformFileName(time))
    End Sub

    <Fact>
    Public Sub LinkPortNeedsAPortAndAnAddress()
        Dim params As New Parameters(ContFile())
        params.SetLinkPort("P1", 2)
        Assert.Equal("P1:2", params.GetLinkPort())
        ' An address of 0 gives an empty link port string.
        params.SetLinkPort("P1", 0)
        Assert.Equal("", params.GetLinkPort())
    End Sub

    <Fact>
    Public Sub BitFieldsPackIntoTheMainWordAndBack()
        Dim params As New Parameters(ContFile())
        Dim word As UInteger
        ' 5 fills bits 0 to 3. In 4-bit two's complement, -2 is &HE in bits 4 to 7, so the word
        ' becomes &HE5.
        params.SetSubParam(200, 0, 5, True)
        params.UpdateMainParamBySubParam(200, 0)
        params.SetSubParam(200, 1, -2, True)
        params.UpdateMainParamBySubParam(200, 1)
        params.GetMainParam(200, word, False)
        Assert.Equal(&HE5UI, word)

        ' The low nibble of &H85 is 5. The high nibble &H8 read as a signed 4-bit field is -8.
        params.SetMainParam(200, &H85UI)
        params.UpdateSubParamByMainParam(200)
        Assert.Equal(5L, SubValue(params, 200, 0))
        Assert.Equal(-8L, SubValue(params, 200, 1))

        ' A 32-bit field covers the whole word.
        params.SetSubParam(201, 0, -2, True)
        ' -2 fills the whole 32-bit field as &HFFFFFFFE. &H80000000 reads back as Int32.MinValue.
        params.UpdateMainParamBySubParam(201, 0)
        params.GetMainParam(201, word, False)
        Assert.Equal(&HFFFFFFFEUI, word)
        params.SetMainParam(201, &H80000000UI)
        params.UpdateSubParamByMainParam(201)
        Assert.Equal(-2147483648L, SubValue(params, 201, 0))
    End Sub
End Class
