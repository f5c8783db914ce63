''' <summary>
''' Writes the small XML files the tests read into a fresh temporary folder, and hands out the
''' program's own Form1 instance.
''' </summary>
Friend Module TestFiles

    ''' <summary>
    ''' Every call makes a GUID-named folder under the temp path, so tests never see each other's
    ''' files.
    ''' </summary>
    Friend Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "BelteTixTests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>
    ''' Each file gets its own new folder, so the same file name can be written many times.
    ''' </summary>
    Friend Function WriteFile(ByVal name As String, ByVal xml As String) As String
        Dim fileName As String = Path.Combine(NewFolder(), name)
        File.WriteAllText(fileName, xml)
        Return fileName
    End Function

    ''' <summary>
    ''' The placeholders put off_bits and bit_count into their elements regardless of argument
    ''' order, and likewise lower and upper. An empty exceptional value leaves exceptional_value
    ''' empty. show_parameter and amp_version are fixed.
    ''' </summary>
    Friend Function SubParam(ByVal subNo As Integer, ByVal offBits As Integer, ByVal bitCount As Integer, ByVal sign As Boolean,
                             ByVal value As Long, ByVal lower As Long, ByVal upper As Long, Optional ByVal exceptional As String = "") As String
        Return String.Format("<sub_param sub_no=""{0}"" show_parameter=""0000000000001001"" amp_version=""1.0.0.0"">" &
                             "<bit_count>{2}</bit_count><off_bits>{1}</off_bits><sign>{3}</sign><unit></unit><value>{4}</value>" &
                             "<upper_limit>{6}</upper_limit><lower_limit>{5}</lower_limit><exceptional_value>{7}</exceptional_value>" &
                             "<item lang="""">Item {0}</item><description lang="""">Help {0}</description></sub_param>",
                             subNo, offBits, bitCount, sign, value, lower, upper, exceptional)
    End Function

    ''' <summary>
    ''' sub_total_num is the count of subs passed in, and word is always 16. The Boolean goes into
    ''' the attribute as "True" or "False".
    ''' </summary>
    Friend Function MainParam(ByVal mainNo As Integer, ByVal writable As Boolean, ByVal ParamArray subs() As String) As String
        Return String.Format("<main_param main_no=""{0}"" name=""P{0}"" display=""True"" writabe=""{1}"" repower_PWR=""False"">" &
                             "<sub_total_num>{2}</sub_total_num><word>16</word>{3}</main_param>", mainNo, writable, subs.Length, String.Concat(subs))
    End Function

    ''' <summary>
    ''' A parameter file; a user file's main_param elements come from UserValue.
    ''' </summary>
    Friend Function ParamFile(ByVal use As String, ByVal instanceVersion As String, ByVal ParamArray mains() As String) As String
        ' class_version is always 2.0. Definition files use "controller" with an empty version,
        ' while user files use "user" with a version number.
        Return WriteFile("param.xml", String.Format("<S-FLAG_AmplifierPramerterSet class_version=""2.0"" use=""{0}"" instance_version=""{1}"">{2}</S-FLAG_AmplifierPramerterSet>",
                                                    use, instanceVersion, String.Concat(mains)))
    End Function

    ''' <summary>
    ''' Only the numbers and the value are written, so everything else must come from definitions
    ''' already loaded.
    ''' </summary>
    Friend Function UserValue(ByVal mainNo As Integer, ByVal subNo As Integer, ByVal value As String) As String
        Return String.Format("<main_param main_no=""{0}""><sub_param sub_no=""{1}""><value>{2}</value></sub_param></main_param>", mainNo, subNo, value)
    End Function

    ''' <summary>
    ''' 200: an unsigned and a signed 4-bit field; 201: a signed 32-bit field; 202: 0..100 with 50
    ''' exceptional; 203: not writable; 120: one field, to which the built-in tuning switch is added.
    ''' </summary>
    Friend Function ContFile() As String
        ' The entries are written in the order 200, 201, 202, 203, 120, which is the order the
        ' saved-file test expects for the file's own entries.
        Return ParamFile("controller", "",
                         MainParam(200, True, SubParam(0, 0, 4, False, 1, 0, 15), SubParam(1, 4, 4, True, -1, -8, 7)),
                         MainParam(201, True, SubParam(0, 0, 32, True, 0, -2147483648L, 2147483647L)),
                         MainParam(202, True, SubParam(0, 0, 8, False, 10, 0, 100, "50")),
                         MainParam(203, False, SubParam(0, 0, 8, False, 5, 0, 10)),
                         MainParam(120, True, SubParam(0, 0, 4, False, 0, 0, 3)))
    End Function

    Friend Function SubValue(ByVal params As Parameters, ByVal mainNo As UShort, ByVal subNo As UInteger) As Long
        Dim value As Long
        ' The value comes back through the ByRef argument.
        params.GetSubParam(mainNo, subNo, value, False)
        Return value
    End Function

    ''' <summary>
    ''' The program's default Form1 (My.Forms.Form1), with the amplifier version set as Load would.
    ''' </summary>
    Friend Function DefaultForm1(ByVal ampVersion As String) As Form1
        ' Reading the My.Forms property creates the default Form1 if none exists. The test
        ' classes' Dispose sets it back to Nothing.
        Dim form As Form1 = Global.BelteTix.My.MyProject.Forms.Form1
        form.m_AmpVersion = ampVersion
        Return form
    End Function

    Friend Function ShowForm1(ByVal ampVersion As String) As Form1
        Dim form As Form1 = DefaultForm1(ampVersion)
        ' Showing the form also runs its Load, so tests get a form that has actually been opened.
        form.Show()
        Return form
    End Function
End Module
