Imports System.IO
Imports System.Math
Imports System.Xml

Namespace Marvel
    ''' <summary>
    ''' Groups the two readers for this program's definition, session and setting files. ASCII
    ''' parses an older line-tagged text format and only reads. XML reads and writes the
    ''' element-and-attribute format, and its nested Field class reads and writes the fixed-column
    ''' data files. No method returns a result. Each one applies what it parses to the shared Store,
    ''' or to the Environment and File objects passed by reference, and reports problems through
    ''' Instruction.Error, [Call].Warning and [Call].YesNo.
    ''' </summary>
    Public Class IO

        ''' <summary>
        ''' Each entry is located by character positions, not by a grammar. The key is the text
        ''' before the first ':'. The sub-key is found with Contains on ":KEY[". The id and value
        ''' come from ReturnVariable and ReturnValue, or from IndexOf positions computed by hand.
        ''' Read is the only public entry point, and its three overloads differ only in which target
        ''' objects they supply to the full overload.
        ''' </summary>
        Public Class ASCII

            ''' <summary>
            ''' Returns the text between the first '[' and the last ']'. With Parsed set and a ';'
            ''' present, the text starts after the first ';' instead. Example:
            ''' "DEFINE:MESSAGE[M1;Hello]" gives "Hello", or "M1;Hello" when Parsed is False. A line
            ''' without both '[' and ']' gives "". Taking the last ']' lets the value itself contain
            ''' ']'.
            ''' </summary>
            Private Shared Function ReturnValue(ByVal Value As String, Optional ByVal Parsed As Boolean = True) As String
                ' Holds the start index of the wanted text. The value -1 is only a starting value:
                ' the matching case sets it before use, and the other case returns without reading
                ' it.
                Dim OpenArray As Integer = -1
                ' Select Case True takes the first case whose expression is True, so a line that
                ' lacks either bracket falls straight through to Case Else.
                Select Case True
                    ' Both characters only have to occur somewhere in the line, and their order is
                    ' not checked. Callers therefore pass lines where the opening '[' or ';'
                    ' stands before the last ']'. The non-short-circuit And has no side effects
                    ' here, so evaluating both Contains calls changes nothing.
                    Case Value.Contains("[") And Value.Contains("]")
                        ' IndexOf gives the first '['. For a nested session line such as
                        ' "FIELD:VALUE[E1[F1;X2];42]", that is the outer bracket, not the inner
                        ' one.
                        OpenArray = Value.IndexOf("[")
                        ' AndAlso skips the second Contains when Parsed is False. The ';' found is
                        ' the first one anywhere in the line, not the first one after the '['. So
                        ' the id before it is cut off, and only text after it is returned.
                        If Parsed AndAlso Value.Contains(";") Then
                            OpenArray = Value.IndexOf(";")
                        End If
                        ' The length is the distance from the start to the last ']', minus one.
                        ' Worked through on "DEFINE:MESSAGE[M1;Hello]": '[' is at 14, ';' at 17
                        ' and the last ']' at 23. With Parsed the call is Substring(18, 23 - 17 -
                        ' 1), which is Substring(18, 5) and gives "Hello". Without Parsed it is
                        ' Substring(15, 8), which gives "M1;Hello".
                        Return Value.Substring(OpenArray + 1, Value.LastIndexOf("]") - OpenArray - 1)
                    Case Else
                        ' Callers treat "" like any other value. A tagged line without brackets
                        ' therefore stores an empty string, or fails the IsBoolean check and is
                        ' logged.
                        Return ""
                End Select
            End Function

            ''' <summary>
            ''' Returns the text between the first '[' and the first ';', so
            ''' "DEFINE:MESSAGE[M1;Hello]" gives "M1". A line without both characters gives "".
            ''' </summary>
            Private Shared Function ReturnVariable(ByVal Value As String) As String
                ' Same start marker as in ReturnValue. The matching case sets it before use.
                Dim OpenArray As Integer = -1
                Select Case True
                    ' Only the presence of '[' and ';' is tested. A line such as "KEY:NAME[value]"
                    ' with no ';' yields "", and the caller's lookup then uses an empty id.
                    Case Value.Contains("[") And Value.Contains(";")
                        OpenArray = Value.IndexOf("[")
                        ' The length runs from just after the first '[' to the first ';'. With '['
                        ' at 14 and ';' at 17 in "DEFINE:MESSAGE[M1;Hello]", the call is
                        ' Substring(15, 17 - 14 - 1), which is Substring(15, 2) and gives "M1".
                        Return Value.Substring(OpenArray + 1, Value.IndexOf(";") - OpenArray - 1)
                    Case Else
                        Return ""
                End Select
            End Function

            ''' <summary>
            ''' With no Environment passed, the first ENVIRONMENT line stops the read with a
            ''' warning. With no Environment or File, the environment and file passes below are
            ''' skipped.
            ''' </summary>
            Public Overloads Shared Sub Read(ByVal CallType As String, ByVal FullPath As String)
                ' Both targets start as Nothing. The IsNothing checks in the full overload test
                ' for exactly this to skip the ENVIRONMENT lines, the file-definition pass and the
                ' DEFINE field, collection and counter entries.
                Dim Environment As Marvel.Definition.Environment = Nothing
                Dim File As Marvel.Definition.File = Nothing
                ' The locals are passed ByRef to the full overload, but nothing is read back from
                ' them afterwards. Everything the read applies outside them goes into Store.
                Read(CallType, FullPath, Environment, File)
            End Sub

            ''' <summary>
            ''' With no File passed, the file pass below is skipped and the DEFINE field, collection
            ''' and counter entries are ignored.
            ''' </summary>
            Public Overloads Shared Sub Read(ByVal CallType As String, ByVal FullPath As String, ByRef Environment As Marvel.Definition.Environment)
                ' Only File is Nothing here. The caller's Environment is forwarded ByRef, so
                ' property changes made on it during the read are visible to the caller after the
                ' call returns.
                Dim File As Marvel.Definition.File = Nothing
                ' Delegates to the full overload, which does all the parsing. With File Nothing,
                ' only the general pass and, for CallType ENVIRONMENT, the FILE-line pass can
                ' apply values.
                Read(CallType, FullPath, Environment, File)
            End Sub

            ''' <summary>
            ''' Reads the older tagged text format, with one "KEY:NAME[...]" entry per line up to
            ''' the line containing END_FILE. The bracketed text of the first line must equal
            ''' CallType, ignoring case. Otherwise the file is rejected with a warning and nothing
            ''' is applied.
            ''' </summary>
            Public Overloads Shared Sub Read(ByVal CallType As String, ByVal FullPath As String, ByRef Environment As Marvel.Definition.Environment, ByRef File As Marvel.Definition.File)
                ' FileID, FieldID and Value are shared by every loop below. Each parsed line
                ' overwrites them before they are used, and they are not cleared between lines.
                Dim FileID As String = ""
                ' Holds every line of the file up to and including the END_FILE line, in file
                ' order. FileMap.IndexOf on these lines gives the 0-based position that is passed
                ' to Instruction.Error.Append.
                Dim FileMap As New List(Of String)
                ' Holds the field id in the session branch. It holds the bracketed id before ';'
                ' in the DEFINE branch, the FILE-line pass and the file-definition pass.
                Dim FieldID As String = ""
                Dim Value As String = ""

                ' CallType is upper-cased so the caller's casing does not matter. The first line's
                ' bracketed text is upper-cased too before the comparison.
                CallType = CallType.ToUpper
                ' A missing path ends the read before any state is touched. The code "00A06" is
                ' the same one the XML reader reports for a missing file.
                If Not System.IO.File.Exists(FullPath) Then [Call].Warning("00A06", "File: " & FullPath) : Exit Sub

                ' Only reading the file is guarded. The parsing that follows runs outside this
                ' Try, so exceptions raised there reach the caller unless a branch catches them
                ' itself, as the session branch does around its IndexOf arithmetic.
                Try
                    ' The Using block disposes the reader on every exit, including the Exit Do
                    ' taken at END_FILE and an exception thrown while reading.
                    Using Reader As StreamReader = New StreamReader(FullPath)
                        ' The END_FILE line itself is kept in FileMap, and no line after it is
                        ' read.
                        Do Until Reader.EndOfStream
                            ' ReadLine returns the line without its terminator, so every position
                            ' computed later counts from the first character of the line's text.
                            FileMap.Add(Reader.ReadLine)
                            ' The test is a case-insensitive substring match. Any line containing
                            ' END_FILE ends the read, whatever else is on it, and lines after it
                            ' are not read.
                            If FileMap(FileMap.Count - 1).ToUpper.Contains("END_FILE") Then
                                ' Closing here and then disposing at End Using does no harm,
                                ' because Dispose on an already closed StreamReader does nothing
                                ' further.
                                Reader.Close()
                                Exit Do
                            End If
                        Loop
                    End Using
                Catch ex As Exception
                    ' On a read error the partial FileMap is discarded, and no line is applied.
                    [Call].Warning("00A18", "Path: " & FullPath) : Exit Sub
                End Try

                ' Example: when CallType is "SESSION", a first line whose bracketed text is
                ' "Session" selects the session branch.
                Select Case ReturnValue(If(FileMap.Count > 0, FileMap(0), ""), False).ToUpper
                    ' An empty file gives "" here, which matches no non-empty CallType and falls
                    ' to the warning at the end. A first line such as "X:Y[Environment]" passes
                    ' when CallType is "ENVIRONMENT", because both sides are upper-cased.
                    Case Is = CallType
                        ' Inside the matched branch, CallType picks the parser. SESSION has its
                        ' own loop. Every other value shares the general loop, followed by the
                        ' FILE-line pass for ENVIRONMENT or the definition pass for FILE.
                        Select Case CallType
                            Case Is = "SESSION"
                                ' Empty until the first FIELD line. It then stays fixed for the
                                ' rest of the file, which is what the Length test below relies on.
                                Dim EnvironmentID As String = ""
                                ' Every line is visited, including the header and END_FILE lines.
                                ' Lines without ':' are skipped by the next test, and lines with
                                ' any other key fall through the key Select without effect.
                                For Each Entry As String In FileMap
                                    If Entry.Contains(":") Then
                                        ' The key is the upper-cased text before the first ':', so
                                        ' "field:value[...]" is handled the same way as
                                        ' "FIELD:VALUE[...]".
                                        Select Case Entry.Substring(0, Entry.IndexOf(":")).ToUpper
                                            ' FIELD is the only key handled in a session file.
                                            ' Lines with any other key are ignored.
                                            Case Is = "FIELD"
                                                ' The environment is fixed by the first FIELD line
                                                ' and reused for every later line. The environment
                                                ' part of later lines is not looked at.
                                                If EnvironmentID.Length = 0 Then
                                                    ' Inside this With, the calls that start with a dot
                                                    ' act on Entry, the current line.
                                                    With Entry
                                                        ' A line without a second '[' makes IndexOf return
                                                        ' -1, so the computed length is negative and
                                                        ' Substring throws. The Catch turns that into a
                                                        ' logged error, and EnvironmentID stays empty.
                                                        Try
                                                            ' Session entry layout, worked through:
                                                            ' "FIELD:VALUE[E1[F1;X2];42]" gives environment "E1"
                                                            ' (first '[' to second '['), file "F1" (second '['
                                                            ' to first ';'), field "X2" (first ';' to first ']')
                                                            ' and value "42" (after the second ';', with the
                                                            ' last character dropped).
                                                            EnvironmentID = .Substring(.IndexOf("[") + 1, .IndexOf("[", .IndexOf("[") + 1) - .IndexOf("[") - 1)
                                                        Catch ex As Exception
                                                            ' FileMap.IndexOf returns the 0-based index of the
                                                            ' first identical line, so a repeated line is always
                                                            ' reported at its first occurrence.
                                                            Instruction.Error.Append(FullPath, FileMap.IndexOf(Entry))
                                                        End Try
                                                    End With
                                                    ' EnvironmentList and EnvironmentID below are
                                                    ' members of Store.
                                                    With Store
                                                        ' An environment id missing from EnvironmentList
                                                        ' makes the code ask the user. Declining ends the
                                                        ' read. Accepting lets the user pick an environment,
                                                        ' and every later value goes into that one.
                                                        If .EnvironmentList.ContainsKey(EnvironmentID) Then
                                                            ' A known id becomes the current environment. The
                                                            ' later FIELD lines are then applied to
                                                            ' Store.EnvironmentList under this id.
                                                            .EnvironmentID = EnvironmentID
                                                        Else
                                                            If Not .EnvironmentList.ContainsKey(EnvironmentID) Then
                                                                If Not [Call].YesNo("00B19", "Session: " & FullPath) Then
                                                                    Exit Sub
                                                                End If
                                                            End If
                                                            Instruction.SelectEnvironment()
                                                            ' Reading the id back from Store keeps the local
                                                            ' EnvironmentID in step with the environment chosen
                                                            ' in the prompt. Because it is no longer empty, the
                                                            ' lookup and the prompt are not repeated for later
                                                            ' FIELD lines.
                                                            EnvironmentID = Store.EnvironmentID
                                                        End If
                                                    End With
                                                End If

                                                ' This part runs for every FIELD line, including the
                                                ' first one, after the environment has been fixed.
                                                With Entry
                                                    Try
                                                        ' FileID lies between the second '[' and the first
                                                        ' ';'. In "FIELD:VALUE[E1[F1;X2];42]" the first '['
                                                        ' is at 11, the second at 14 and the first ';' at
                                                        ' 17, so this is Substring(15, 2), which gives "F1".
                                                        FileID = .Substring(.IndexOf("[", .IndexOf("[") + 1) + 1, .IndexOf(";") - .IndexOf("[", .IndexOf("[") + 1) - 1)
                                                        ' FieldID lies between the first ';' and the first
                                                        ' ']'. In the same line ';' is at 17 and ']' at 20,
                                                        ' which gives Substring(18, 2), or "X2".
                                                        FieldID = .Substring(.IndexOf(";") + 1, .IndexOf("]") - .IndexOf(";") - 1)
                                                        ' Removing the last character first drops the
                                                        ' closing ']'. Only the end is cut, so the second
                                                        ' ';' is still found at 21, and Substring(22) of
                                                        ' "FIELD:VALUE[E1[F1;X2];42" gives "42". Text after
                                                        ' the second ';' may therefore itself contain ';' or
                                                        ' ']'.
                                                        Value = .Remove(.Length - 1).Substring(.IndexOf(";", .IndexOf(";") + 1) + 1)
                                                    Catch ex As Exception
                                                        ' On a parse failure the error is logged with the
                                                        ' line's 0-based index, and processing goes on to
                                                        ' the lookups below.
                                                        Instruction.Error.Append(FullPath, FileMap.IndexOf(Entry))
                                                    End Try
                                                End With

                                                ' Every lookup below goes through the environment
                                                ' fixed by the first FIELD line, whatever
                                                ' environment part later lines carry.
                                                With Store.EnvironmentList(EnvironmentID)
                                                    ' The file id is only checked for existence. The
                                                    ' field does not have to belong to that file,
                                                    ' because fields are looked up in the
                                                    ' environment-wide DeveloperList.
                                                    Select Case .FileList.ContainsKey(FileID)
                                                        Case True
                                                            ' A field id that DeveloperList does not know is
                                                            ' logged against this line. No entry is created for
                                                            ' it.
                                                            Select Case .DeveloperList.ContainsKey(FieldID)
                                                                Case True
                                                                    ' The sub-key cases are tested in order, and only
                                                                    ' the first match is applied, so each line sets at
                                                                    ' most one property of the field.
                                                                    Select Case True
                                                                        Case Entry.Contains(":BACKUPVALUE[")
                                                                            ' BACKUPVALUE holds a ':'-separated list with empty
                                                                            ' pieces dropped, so "1.5::2.0" gives the two
                                                                            ' entries "1.5" and "2.0". The new list replaces the
                                                                            ' field's previous one.
                                                                            CType(.DeveloperList(FieldID), Marvel.Definition.Field).BackupValue = New List(Of String)(Value.Split(":".ToCharArray, StringSplitOptions.RemoveEmptyEntries))
                                                                        ' DEFAULTVALUE is applied to the shared parameter
                                                                        ' named by the field's ParameterID, not to the field
                                                                        ' itself. A field with an empty ParameterID ignores
                                                                        ' the line without logging it.
                                                                        Case Entry.Contains(":DEFAULTVALUE")
                                                                            ' The entry is cast to Parameter to read its
                                                                            ' ParameterID. Only a non-empty id reaches the
                                                                            ' shared parameter below.
                                                                            Select Case CType(.DeveloperList(FieldID), Marvel.Definition.Parameter).ParameterID.Length
                                                                                Case Is > 0
                                                                                    ' The parameter is looked up in the same
                                                                                    ' environment's ParameterList and changed there. The
                                                                                    ' new default therefore applies to that shared
                                                                                    ' parameter, not to the field's own Parameter part.
                                                                                    .ParameterList(CType(Store.EnvironmentList(EnvironmentID).DeveloperList(FieldID), Marvel.Definition.Parameter).ParameterID).DefaultValue = Value
                                                                            End Select
                                                                        Case Entry.Contains(":MODIFIED[")
                                                                            ' Definition.IsBoolean gates the conversion.
                                                                            ' Convert.ToBoolean runs only on text that check
                                                                            ' accepts, and any other text is logged with the
                                                                            ' line index while Modified keeps its value.
                                                                            Select Case Definition.IsBoolean(Value)
                                                                                Case True
                                                                                    ' Convert.ToBoolean accepts "True" and "False" in
                                                                                    ' any letter case, so "true" and "FALSE" both
                                                                                    ' convert.
                                                                                    CType(.DeveloperList(FieldID), Marvel.Definition.Field).Modified = Convert.ToBoolean(Value)
                                                                                Case Else
                                                                                    Instruction.Error.Append(FullPath, FileMap.IndexOf(Entry))
                                                                            End Select
                                                                        Case Entry.Contains(":OPTIMIZE[")
                                                                            Select Case Definition.IsBoolean(Value)
                                                                                Case True
                                                                                    CType(.DeveloperList(FieldID), Marvel.Definition.Field).Optimize = Convert.ToBoolean(Value)
                                                                                Case Else
                                                                                    Instruction.Error.Append(FullPath, FileMap.IndexOf(Entry))
                                                                            End Select
                                                                        Case Entry.Contains(":SHOWWARN[")
                                                                            Select Case Definition.IsBoolean(Value)
                                                                                Case True
                                                                                    CType(.DeveloperList(FieldID), Marvel.Definition.Field).ShowWarning = Convert.ToBoolean(Value)
                                                                                Case Else
                                                                                    Instruction.Error.Append(FullPath, FileMap.IndexOf(Entry))
                                                                            End Select
                                                                        ' The leading ':' keeps BACKUPVALUE and DEFAULTVALUE
                                                                        ' lines from matching this case.
                                                                        Case Entry.Contains(":VALUE[")
                                                                            ' VALUE text is stored as it is. It is not checked
                                                                            ' against the field's type, range or MaxLength.
                                                                            CType(.DeveloperList(FieldID), Marvel.Definition.Field).Value = Value
                                                                        Case Entry.Contains(":VERIFY[")
                                                                            Select Case Definition.IsBoolean(Value)
                                                                                Case True
                                                                                    CType(.DeveloperList(FieldID), Marvel.Definition.Field).Verify = Convert.ToBoolean(Value)
                                                                                Case Else
                                                                                    Instruction.Error.Append(FullPath, FileMap.IndexOf(Entry))
                                                                            End Select
                                                                    End Select
                                                                Case Else
                                                                    ' Logged with the 0-based index of the line in
                                                                    ' FileMap, so the message points at the line that
                                                                    ' named the unknown field.
                                                                    Instruction.Error.Append(FullPath, FileMap.IndexOf(Entry))
                                                            End Select
                                                        ' A file id the environment does not know is logged
                                                        ' with a code, and the line is skipped.
                                                        Case Else
                                                            ' This code-based log names only the session path,
                                                            ' not the line or the unknown file id.
                                                            Instruction.Error.AppendCode("00A60", "Session: " & FullPath)
                                                    End Select
                                                End With
                                        End Select
                                    End If
                                Next
                                ' Exit Select leaves the Select on CallType. The session branch is
                                ' the whole matched case, so control goes to the end of the Sub,
                                ' and the passes below it are never reached for a session.
                                Exit Select
                            ' Every CallType other than SESSION runs this general pass first. The
                            ' FILE-line pass and the definition pass after the loop run only for
                            ' their own CallType, and only when the matching object was supplied.
                            Case Else
                                For Each Entry As String In FileMap
                                    If Entry.Contains(":") Then
                                        ' Same key extraction as in the session branch: the
                                        ' upper-cased text before the first ':'.
                                        Select Case Entry.Substring(0, Entry.IndexOf(":")).ToUpper
                                            ' PARAMESH lines set application-wide values in Store,
                                            ' each taken from the whole bracketed text.
                                            Case Is = "PARAMESH"
                                                ' Each sub-key is found by Contains on text such as
                                                ' ":ADMIN[", so the key name must be followed
                                                ' directly by '['. The first matching case wins.
                                                Select Case True
                                                    Case Entry.Contains(":ADMIN[")
                                                        ' ReturnValue with Parsed False keeps everything
                                                        ' between the first '[' and the last ']', including
                                                        ' any ';'.
                                                        Store.Administrator = ReturnValue(Entry, False)
                                                    Case Entry.Contains(":VERSION[")
                                                        ' The VERSION entry is stored in Store.Name, the
                                                        ' same property the XML settings writer saves as its
                                                        ' version attribute.
                                                        Store.Name = ReturnValue(Entry, False)
                                                    Case Entry.Contains(":DETAILS[")
                                                        ' Like the session booleans, DETAILS is converted
                                                        ' only when Definition.IsBoolean accepts the text.
                                                        ' It sets Store.DynamicHelp, and text the check
                                                        ' rejects is logged with the line index.
                                                        Select Case Definition.IsBoolean(ReturnValue(Entry, False))
                                                            Case True
                                                                Store.DynamicHelp = Convert.ToBoolean(ReturnValue(Entry, False))
                                                            Case Else
                                                                Instruction.Error.Append(FullPath, FileMap.IndexOf(Entry))
                                                        End Select
                                                    Case Entry.Contains(":ENVIRONMENT[")
                                                        ' The id is stored without any check that
                                                        ' EnvironmentList contains it.
                                                        Store.EnvironmentID = ReturnValue(Entry, False)
                                                    Case Entry.Contains(":HISTORY[")
                                                        ' This uses the same '>' list form as the XML
                                                        ' settings, with empty pieces dropped.
                                                        Store.History = New List(Of String)(ReturnValue(Entry, False).Split(">".ToCharArray, StringSplitOptions.RemoveEmptyEntries))
                                                    Case Entry.Contains(":LOCK[")
                                                        ' The lock text is stored as it is, with no check.
                                                        Store.Lock = ReturnValue(Entry, False)
                                                    Case Entry.Contains(":LOGSCRIPT[")
                                                        ' Same IsBoolean gate as DETAILS. A rejected value
                                                        ' is logged, and LogScript keeps its value.
                                                        Select Case Definition.IsBoolean(ReturnValue(Entry, False))
                                                            Case True
                                                                Store.LogScript = Convert.ToBoolean(ReturnValue(Entry, False))
                                                            Case Else
                                                                Instruction.Error.Append(FullPath, FileMap.IndexOf(Entry))
                                                        End Select
                                                    Case Entry.Contains(":OPTIMIZE[")
                                                        ' Store.Optimize follows the same gate and logging
                                                        ' pattern.
                                                        Select Case Definition.IsBoolean(ReturnValue(Entry, False))
                                                            Case True
                                                                Store.Optimize = Convert.ToBoolean(ReturnValue(Entry, False))
                                                            Case Else
                                                                Instruction.Error.Append(FullPath, FileMap.IndexOf(Entry))
                                                        End Select
                                                    Case Entry.Contains(":VERIFY[")
                                                        ' Store.Verify follows the same gate and logging
                                                        ' pattern.
                                                        Select Case Definition.IsBoolean(ReturnValue(Entry, False))
                                                            Case True
                                                                Store.Verify = Convert.ToBoolean(ReturnValue(Entry, False))
                                                            Case Else
                                                                Instruction.Error.Append(FullPath, FileMap.IndexOf(Entry))
                                                        End Select
                                                    Case Entry.Contains(":VIEW[")
                                                        ' The view name is compared as a whole word after
                                                        ' upper-casing. Any other text is logged, and View
                                                        ' is left unchanged.
                                                        Select Case ReturnValue(Entry, False).ToUpper
                                                            ' Unlike the XML settings reader, this format also
                                                            ' accepts NONE, so View can be set to None here.
                                                            Case Is = "CLASSIC"
                                                                Store.View = [Enum].ViewStyle.Classic
                                                            Case Is = "DEVELOPER"
                                                                Store.View = [Enum].ViewStyle.Developer
                                                            Case Is = "NONE"
                                                                Store.View = [Enum].ViewStyle.None
                                                            Case Else
                                                                Instruction.Error.Append(FullPath, FileMap.IndexOf(Entry))
                                                        End Select
                                                    Case Entry.Contains(":DIRECTORY[")
                                                        ' The directory path is stored as it is, without
                                                        ' checking that it exists.
                                                        Store.Directory = ReturnValue(Entry, False)
                                                End Select
                                            ' MESSAGE lines address Store.MessageList by the id
                                            ' before ';'.
                                            Case Is = "MESSAGE"
                                                Select Case True
                                                    ' PREFERENCE is the only MESSAGE sub-key handled
                                                    ' here. Other MESSAGE lines are ignored.
                                                    Case Entry.Contains(":PREFERENCE[")
                                                        ' Layout is "MESSAGE:PREFERENCE[id;value]". The id
                                                        ' selects the message and the text after ';' is its
                                                        ' preference.
                                                        Store.MessageList(ReturnVariable(Entry)).Preference = ReturnValue(Entry)
                                                End Select
                                            ' ENVIRONMENT lines need an Environment object.
                                            ' Without one, the read stops with a warning at the
                                            ' first such line.
                                            Case Is = "ENVIRONMENT"
                                                ' The object test is made once per ENVIRONMENT line.
                                                ' A file with no ENVIRONMENT lines therefore reads
                                                ' fine without an Environment object.
                                                Select Case True
                                                    Case Not IsNothing(Environment)
                                                        Select Case True
                                                            Case Entry.Contains(":NAME[")
                                                                ' NAME and the executable, help, optimizer and
                                                                ' sample entries below all take the whole bracketed
                                                                ' text, including any ';'.
                                                                Environment.Name = ReturnValue(Entry, False)
                                                            Case Entry.Contains(":EXECUTABLE[")
                                                                Environment.Executable = ReturnValue(Entry, False)
                                                            Case Entry.Contains(":HELP[")
                                                                Environment.HelpFile = ReturnValue(Entry, False)
                                                            Case Entry.Contains("OPTIMIZE[")
                                                                ' Stored as the environment's PreferredOptimizer,
                                                                ' the property the XML settings format keeps in the
                                                                ' environment element's optimizer attribute.
                                                                Environment.PreferredOptimizer = ReturnValue(Entry, False)
                                                            Case Entry.Contains(":SAMPLE[")
                                                                Environment.SampleDirectory = ReturnValue(Entry, False)
                                                            ' SELECTED makes this environment the current one.
                                                            ' Its bracketed value is not looked at.
                                                            Case Entry.Contains(":SELECTED[")
                                                                ' Environment.ID comes from the passed object, so
                                                                ' that object must already carry its id when Read is
                                                                ' called.
                                                                Store.EnvironmentID = Environment.ID
                                                            ' Any other ENVIRONMENT key ends the whole read, and
                                                            ' the lines after it are not processed.
                                                            Case Else
                                                                Exit Sub
                                                        End Select
                                                    Case Else
                                                        [Call].Warning("00A05", "File: " & FullPath)
                                                        ' Properties already applied by earlier lines are
                                                        ' kept. Only the rest of the file is abandoned.
                                                        Exit Sub
                                                End Select
                                            ' DEFINE lines declare the entries that the FIELD,
                                            ' COLLECTION and COUNTER lines of the definition pass
                                            ' fill in later, and they also set message texts and
                                            ' environment source files.
                                            Case Is = "DEFINE"
                                                ' The id before ';' names what the line defines.
                                                FieldID = ReturnVariable(Entry)
                                                ' The DEFINE sub-key is matched by Contains, and the
                                                ' first matching case wins.
                                                Select Case True
                                                    ' ENVIRONMENT definitions address
                                                    ' Store.EnvironmentList directly, by the id before
                                                    ' ';', not through the Environment argument.
                                                    Case Entry.Contains(":ENVIRONMENT[")
                                                        ' Layout is "DEFINE:ENVIRONMENT[id;path]", which
                                                        ' sets that environment's source file.
                                                        Store.EnvironmentList(ReturnVariable(Entry)).SourceFile = ReturnValue(Entry)
                                                    ' The field, collection and counter cases are taken
                                                    ' only when a File object was supplied, that is
                                                    ' through the four-argument overload.
                                                    Case Entry.Contains(":FIELD[") AndAlso Not IsNothing(File)
                                                        ' The entry's ParameterID is set to its own id, so
                                                        ' it refers to the ParameterList entry of the same
                                                        ' name.
                                                        CType(Environment.DeveloperList(FieldID), Marvel.Definition.Parameter).ParameterID = FieldID
                                                    Case Entry.Contains(":COLLECTION[") AndAlso Not IsNothing(File)
                                                        ' Inside this With, the calls that start with a dot
                                                        ' act on the DeveloperList entry for FieldID.
                                                        With Environment.DeveloperList(FieldID)
                                                            ' The entry becomes a Block, and its Block.ID is set
                                                            ' to the entry's own id.
                                                            .FieldType = [Enum].Field.Block
                                                            .Block.ID = FieldID
                                                        End With
                                                    ' Counter entries refer to a block by id. Here the
                                                    ' block id starts out equal to the counter's own id,
                                                    ' and a COUNTER:COLLECTION line in the definition
                                                    ' pass can replace it.
                                                    Case Entry.Contains(":COUNTER[") AndAlso Not IsNothing(File)
                                                        With Environment.DeveloperList(FieldID)
                                                            .FieldType = [Enum].Field.Counter
                                                            .Counter.BlockID = FieldID
                                                        End With
                                                    ' Layout is "DEFINE:MESSAGE[id;text]", which sets
                                                    ' the text of that message.
                                                    Case Entry.Contains(":MESSAGE[")
                                                        ' The message text is everything after the first ';'
                                                        ' up to the last ']', so it may itself contain ';'
                                                        ' or ']'.
                                                        Store.MessageList(FieldID).Message = ReturnValue(Entry)
                                                End Select
                                        End Select
                                    End If
                                Next
                                ' This second pass reads FileMap again from the start, so it sees
                                ' FILE lines anywhere in the file, before or after the general
                                ' entries.
                                Select Case True
                                    ' Both conditions are required. With CallType ENVIRONMENT but
                                    ' no Environment object, the pass is skipped without any
                                    ' message.
                                    Case CallType = "ENVIRONMENT" And Not IsNothing(Environment)
                                        For Each Entry As String In FileMap
                                            ' Only lines with a ';' carry an "id;value" pair.
                                            ' Other lines are not looked at in this pass.
                                            If Entry.Contains(";") Then
                                                ' Layout is "FILE:KEY[id;value]": the file's id, then
                                                ' the value.
                                                Value = ReturnValue(Entry)
                                                ' FieldID here is the id of a file definition in
                                                ' Environment.FileList, not a field id.
                                                FieldID = ReturnVariable(Entry)
                                                ' The key before the first ':' is compared. Lines
                                                ' whose key is not FILE are ignored in this pass.
                                                Select Case Entry.Substring(0, Entry.IndexOf(":")).ToUpper
                                                    Case Is = "FILE"
                                                        Select Case True
                                                            Case Entry.Contains(":NAME[")
                                                                ' NAME sets the data file's name. The FORMAT, HEADER
                                                                ' and SUBROUTINE entries below are also stored as
                                                                ' plain text, without checks.
                                                                Environment.FileList(FieldID).FileName = Value
                                                            Case Entry.Contains(":FORMAT[")
                                                                Environment.FileList(FieldID).Format = Value
                                                            Case Entry.Contains(":HEADER[")
                                                                ' The header is compared later with the first line
                                                                ' of the data file by XML.Field.Read, and
                                                                ' XML.Field.Write writes it as the first line.
                                                                Environment.FileList(FieldID).Header = Value
                                                            Case Entry.Contains(":READ[")
                                                                ' READ, STRICT and WRITE share the IsBoolean gate.
                                                                ' Rejected text is logged with the line index and
                                                                ' leaves the property unchanged.
                                                                Select Case Definition.IsBoolean(Value)
                                                                    Case True
                                                                        Environment.FileList(FieldID).Read = Convert.ToBoolean(Value)
                                                                    Case Else
                                                                        Instruction.Error.Append(FullPath, FileMap.IndexOf(Entry))
                                                                End Select
                                                            Case Entry.Contains(":STRICT[")
                                                                Select Case Definition.IsBoolean(Value)
                                                                    Case True
                                                                        Environment.FileList(FieldID).Strict = Convert.ToBoolean(Value)
                                                                    Case Else
                                                                        Instruction.Error.Append(FullPath, FileMap.IndexOf(Entry))
                                                                End Select
                                                            Case Entry.Contains(":SUBROUTINE[")
                                                                ' The subroutine name is stored as it is.
                                                                Environment.FileList(FieldID).Subroutine = Value
                                                            Case Entry.Contains(":WRITE[")
                                                                Select Case Definition.IsBoolean(Value)
                                                                    Case True
                                                                        Environment.FileList(FieldID).Write = Convert.ToBoolean(Value)
                                                                    Case Else
                                                                        Instruction.Error.Append(FullPath, FileMap.IndexOf(Entry))
                                                                End Select
                                                        End Select
                                                End Select
                                            End If
                                        Next
                                End Select
                                ' The definition pass also scans all of FileMap again, so
                                ' PARAMETER, COLLECTION, COUNTER and FIELD lines are read in file
                                ' order after every DEFINE line has been applied.
                                Select Case True
                                    ' Requires CallType FILE and a File object. The values go into
                                    ' the lists of the passed Environment, not into File.
                                    Case CallType = "FILE" And Not IsNothing(File)
                                        For Each Entry As String In FileMap
                                            If Entry.Contains(";") Then
                                                ' Layout is "KIND:KEY[id;value]": the parameter's or
                                                ' field's id, then the value.
                                                Value = ReturnValue(Entry)
                                                ' FieldID is the parameter, collection, counter or
                                                ' field id written before the ';'.
                                                FieldID = ReturnVariable(Entry)

                                                ' The key before ':' chooses the list the line fills
                                                ' and the kind of property it sets.
                                                Select Case Entry.Substring(0, Entry.IndexOf(":")).ToUpper
                                                    ' PARAMETER lines fill Environment.ParameterList,
                                                    ' the shared definitions that fields take over
                                                    ' through PARAMETERID.
                                                    Case Is = "PARAMETER"
                                                        Select Case True
                                                            Case Entry.Contains(":BOUND[")
                                                                ' BOUND is a ':'-separated list with empty pieces
                                                                ' dropped, so "a::b" gives "a" and "b". The list
                                                                ' replaces the parameter's BoundName.
                                                                Environment.ParameterList(FieldID).BoundName = New List(Of String)(Value.Split(":".ToCharArray, StringSplitOptions.RemoveEmptyEntries))
                                                            Case Entry.Contains(":DEFAULTVALUE[")
                                                                Environment.ParameterList(FieldID).DefaultValue = Value
                                                            Case Entry.Contains(":DESCRIPTION[")
                                                                Environment.ParameterList(FieldID).Description = Value
                                                            Case Entry.Contains(":NAME[")
                                                                Environment.ParameterList(FieldID).Name = Value
                                                            Case Entry.Contains(":MAXLENGTH[")
                                                                ' Definition.IsInteger gates Convert.ToInt32. Text
                                                                ' the check rejects is logged, and MaxLength keeps
                                                                ' its value.
                                                                Select Case Definition.IsInteger(Value)
                                                                    Case True
                                                                        Environment.ParameterList(FieldID).MaxLength = Convert.ToInt32(Value)
                                                                    Case Else
                                                                        Instruction.Error.Append(FullPath, FileMap.IndexOf(Entry))
                                                                End Select
                                                            Case Entry.Contains(":RANGE[")
                                                                ' RANGE is also a ':'-separated list, so "0:100"
                                                                ' gives the entries "0" and "100".
                                                                Environment.ParameterList(FieldID).Range.List = New List(Of String)(Value.Split(":".ToCharArray, StringSplitOptions.RemoveEmptyEntries))
                                                            Case Entry.Contains(":RANGESET[")
                                                                ' The whole upper-cased value is matched exactly
                                                                ' here, unlike the substring matching in the XML
                                                                ' reader.
                                                                Select Case Value.ToUpper
                                                                    Case Is = "CONTINUOUS"
                                                                        Environment.ParameterList(FieldID).Range.Type = [Enum].Range.Continuous
                                                                    ' The text DISCONTINUOUS maps to the Discrete range
                                                                    ' type.
                                                                    Case Is = "DISCONTINUOUS"
                                                                        Environment.ParameterList(FieldID).Range.Type = [Enum].Range.Discrete
                                                                    Case Is = "GREATERTHANOREQUALTO"
                                                                        Environment.ParameterList(FieldID).Range.Type = [Enum].Range.GreaterThanOrEqualTo
                                                                    Case Is = "LESSTHANOREQUALTO"
                                                                        Environment.ParameterList(FieldID).Range.Type = [Enum].Range.LessThanOrEqualTo
                                                                    Case Is = "NORANGESET"
                                                                        Environment.ParameterList(FieldID).Range.Type = [Enum].Range.NoRangeSet
                                                                    Case Else
                                                                        Instruction.Error.Append(FullPath, FileMap.IndexOf(Entry))
                                                                End Select
                                                            ' Units are stored as plain text.
                                                            Case Entry.Contains(":UNITS[")
                                                                Environment.ParameterList(FieldID).Units = Value
                                                            Case Entry.Contains(":TYPE[")
                                                                ' "DOUBLE" maps to Real here, while the XML reader
                                                                ' looks for "REAL".
                                                                Select Case Value.ToUpper
                                                                    ' The letter case of the type text does not matter,
                                                                    ' because it is upper-cased first. Text matching
                                                                    ' none of the five words is logged, and Type keeps
                                                                    ' its value.
                                                                    Case Is = "BOOLEAN"
                                                                        Environment.ParameterList(FieldID).Type = [Enum].Type.Boolean
                                                                    Case Is = "CHAR"
                                                                        Environment.ParameterList(FieldID).Type = [Enum].Type.[Char]
                                                                    Case Is = "INTEGER"
                                                                        Environment.ParameterList(FieldID).Type = [Enum].Type.Integer
                                                                    Case Is = "DOUBLE"
                                                                        Environment.ParameterList(FieldID).Type = [Enum].Type.Real
                                                                    Case Is = "STRING"
                                                                        Environment.ParameterList(FieldID).Type = [Enum].Type.[String]
                                                                    Case Else
                                                                        Instruction.Error.Append(FullPath, FileMap.IndexOf(Entry))
                                                                End Select
                                                        End Select
                                                    ' COLLECTION lines fill the Block part of a
                                                    ' DeveloperList entry, such as one declared by
                                                    ' DEFINE:COLLECTION.
                                                    Case Is = "COLLECTION"
                                                        Select Case True
                                                            Case Entry.Contains(":HEADER[")
                                                                ' The block header is stored as plain text.
                                                                Environment.DeveloperList(FieldID).Block.Header = Value
                                                            Case Entry.Contains(":SEEK[")
                                                                ' SEEK and SORTED use the IsBoolean gate, and
                                                                ' UPPERBOUND uses the IsInteger gate. Rejected text
                                                                ' is logged with the line index.
                                                                Select Case Definition.IsBoolean(Value)
                                                                    Case True
                                                                        Environment.DeveloperList(FieldID).Block.Seek = Convert.ToBoolean(Value)
                                                                    Case Else
                                                                        Instruction.Error.Append(FullPath, FileMap.IndexOf(Entry))
                                                                End Select
                                                            Case Entry.Contains(":SORTED[")
                                                                Select Case Definition.IsBoolean(Value)
                                                                    Case True
                                                                        Environment.DeveloperList(FieldID).Block.Sorted = Convert.ToBoolean(Value)
                                                                    Case Else
                                                                        Instruction.Error.Append(FullPath, FileMap.IndexOf(Entry))
                                                                End Select
                                                            Case Entry.Contains(":UPPERBOUND[")
                                                                Select Case Definition.IsInteger(Value)
                                                                    Case True
                                                                        Environment.DeveloperList(FieldID).Block.UpperBound = Convert.ToInt32(Value)
                                                                    Case Else
                                                                        Instruction.Error.Append(FullPath, FileMap.IndexOf(Entry))
                                                                End Select
                                                        End Select
                                                    ' COUNTER lines fill counter entries, such as those
                                                    ' declared by DEFINE:COUNTER.
                                                    Case Is = "COUNTER"
                                                        Select Case True
                                                            Case Entry.Contains(":COLLECTION[")
                                                                ' COLLECTION here names the block that the counter
                                                                ' refers to, replacing the id set by DEFINE:COUNTER.
                                                                Environment.DeveloperList(FieldID).Counter.BlockID = Value
                                                            Case Entry.Contains(":LASTCHAR[")
                                                                ' Definition.IsChar gates Convert.ToChar, which on a
                                                                ' string accepts exactly one character.
                                                                Select Case Definition.IsChar(Value)
                                                                    Case True
                                                                        Environment.DeveloperList(FieldID).LastChar = Convert.ToChar(Value)
                                                                    Case Else
                                                                        Instruction.Error.Append(FullPath, FileMap.IndexOf(Entry))
                                                                End Select
                                                        End Select
                                                    ' FIELD lines fill plain fields in DeveloperList,
                                                    ' each addressed by the id before ';'.
                                                    Case Is = "FIELD"
                                                        Select Case True
                                                            ' Same ':' list form as BACKUPVALUE in the session
                                                            ' branch.
                                                            Case Entry.Contains(":BACKUPVALUE[")
                                                                CType(Environment.DeveloperList(FieldID), Marvel.Definition.Field).BackupValue = New List(Of String)(Value.Split(":".ToCharArray, StringSplitOptions.RemoveEmptyEntries))
                                                            Case Entry.Contains(":LASTCHAR[")
                                                                Select Case Definition.IsChar(Value)
                                                                    Case True
                                                                        Environment.DeveloperList(FieldID).LastChar = Convert.ToChar(Value)
                                                                    Case Else
                                                                        Instruction.Error.Append(FullPath, FileMap.IndexOf(Entry))
                                                                End Select
                                                            Case Entry.Contains(":OPTIMIZE[")
                                                                Select Case Definition.IsBoolean(Value)
                                                                    Case True
                                                                        CType(Environment.DeveloperList(FieldID), Marvel.Definition.Field).Optimize = Convert.ToBoolean(Value)
                                                                    Case Else
                                                                        Instruction.Error.Append(FullPath, FileMap.IndexOf(Entry))
                                                                End Select
                                                            ' The id is stored before the lookup, so an unknown
                                                            ' parameter id still ends up on the field even
                                                            ' though nothing is copied.
                                                            Case Entry.Contains(":PARAMETERID[")
                                                                CType(Environment.DeveloperList(FieldID), Marvel.Definition.Parameter).ParameterID = Value
                                                                With Environment
                                                                    ' The parameter must already be in ParameterList
                                                                    ' when this line is reached. The pass runs in file
                                                                    ' order, so a PARAMETER line for it that appears
                                                                    ' later in the file has not been read yet. Unlike in
                                                                    ' the XML reader, which reads all parameters first,
                                                                    ' the order of lines matters here.
                                                                    If .ParameterList.ContainsKey(Value) Then
                                                                        ' Each copied property overwrites the field's own
                                                                        ' one. Properties that are not listed, such as the
                                                                        ' field's Value, are left as they are.
                                                                        CType(.DeveloperList(FieldID), Marvel.Definition.Parameter).AllowNothing = .ParameterList(Value).AllowNothing
                                                                        CType(.DeveloperList(FieldID), Marvel.Definition.Parameter).BoundName = .ParameterList(Value).BoundName
                                                                        CType(.DeveloperList(FieldID), Marvel.Definition.Parameter).DefaultValue = .ParameterList(Value).DefaultValue
                                                                        CType(.DeveloperList(FieldID), Marvel.Definition.Parameter).Description = .ParameterList(Value).Description
                                                                        CType(.DeveloperList(FieldID), Marvel.Definition.Parameter).Format = .ParameterList(Value).Format
                                                                        CType(.DeveloperList(FieldID), Marvel.Definition.Parameter).Name = .ParameterList(Value).Name
                                                                        CType(.DeveloperList(FieldID), Marvel.Definition.Parameter).MaxLength = .ParameterList(Value).MaxLength
                                                                        CType(.DeveloperList(FieldID), Marvel.Definition.Parameter).Range.List = .ParameterList(Value).Range.List
                                                                        CType(.DeveloperList(FieldID), Marvel.Definition.Parameter).Range.Type = .ParameterList(Value).Range.Type
                                                                        CType(.DeveloperList(FieldID), Marvel.Definition.Parameter).Units = .ParameterList(Value).Units
                                                                        CType(.DeveloperList(FieldID), Marvel.Definition.Parameter).Type = .ParameterList(Value).Type
                                                                    Else
                                                                        ' This error is logged against File.SourceFile,
                                                                        ' while the other errors in the pass use FullPath.
                                                                        Instruction.Error.Append(File.SourceFile, FileMap.IndexOf(Entry))
                                                                    End If
                                                                End With
                                                            Case Entry.Contains(":VERIFY[")
                                                                Select Case Definition.IsBoolean(Value)
                                                                    Case True
                                                                        CType(Environment.DeveloperList(FieldID), Marvel.Definition.Field).Verify = Convert.ToBoolean(Value)
                                                                    Case Else
                                                                        Instruction.Error.Append(FullPath, FileMap.IndexOf(Entry))
                                                                End Select
                                                        End Select
                                                End Select
                                            End If
                                        Next
                                End Select
                        End Select
                    Case Else
                        ' Reached when the first line's bracketed text does not equal CallType.
                        ' Nothing from the file is applied.
                        [Call].Warning("00A07", "File: " & FullPath)
                End Select
            End Sub
        End Class

        ''' <summary>
        ''' Reads and writes the XML format. The root is "paramesh" with a version attribute and one
        ''' section per CallType: environment for an environment's files, fileMap for a file's
        ''' parameters and fields, environment for a session, and system for settings.
        ''' </summary>
        Public Class XML

            ''' <summary>
            ''' Private, so only the nested classes below choose which section is read or written.
            ''' </summary>
            Private Enum CallType
                ''' <summary>
                ''' Environment selects the "environment" section that holds one environment's file
                ''' definitions.
                ''' </summary>
                Environment
                ''' <summary>
                ''' File selects the "fileMap" section that holds the parameters and fields of one
                ''' file definition.
                ''' </summary>
                File
                ''' <summary>
                ''' Session selects the current environment's field values, which are also stored
                ''' under an "environment" element.
                ''' </summary>
                Session
                ''' <summary>
                ''' Setting selects the "system" section with settings, messages, optimizers and
                ''' environments.
                ''' </summary>
                Setting
            End Enum

            ''' <summary>
            ''' These fields are Shared. Document is replaced at the start of every Read and Write,
            ''' and after a session read it still holds that document for the LoadSession calls.
            ''' </summary>
            Private Shared Document As New XmlDocument
            ''' <summary>
            ''' Element is the scratch element built in Write. Because it is Shared and not cleared,
            ''' it still refers to the last element built when a loop iteration builds none.
            ''' </summary>
            Private Shared Element As XmlElement
            ''' <summary>
            ''' SubElement is the per-field scratch element used only by the session writer, nested
            ''' inside Element.
            ''' </summary>
            Private Shared SubElement As XmlElement

            ''' <summary>
            ''' For calls that need no ids, the session and setting reads.
            ''' </summary>
            Private Overloads Shared Sub Read(ByVal CallType As CallType, ByVal FullPath As String)
                Read(CallType, FullPath, Nothing, Nothing)
            End Sub

            ''' <summary>
            ''' Supplies only EnvironmentID, which is all the environment section needs.
            ''' </summary>
            Private Overloads Shared Sub Read(ByVal CallType As CallType, ByVal FullPath As String, ByVal EnvironmentID As String)
                Read(CallType, FullPath, EnvironmentID, Nothing)
            End Sub

            ''' <summary>
            ''' EnvironmentID and FileID select the Store entries that are filled. A missing file
            ''' only produces a warning, and nothing changes.
            ''' </summary>
            Private Overloads Shared Sub Read(ByVal CallType As CallType, ByVal FullPath As String, ByRef EnvironmentID As String, ByRef FileID As String)
                ' A fresh document on every call, so nothing from an earlier file can leak into
                ' this read.
                Document = New XmlDocument

                With Document
                    ' Only an existing path is loaded. Otherwise control goes to the warning at
                    ' the end, and nothing changes.
                    If System.IO.File.Exists(FullPath) Then
                        ' With no resolver set, Load does not fetch external DTDs or entities that
                        ' the file refers to.
                        .XmlResolver = Nothing
                        ' Load is outside any Try, so a file that is not well-formed XML raises an
                        ' XmlException to the caller, and nothing is applied.
                        .Load(FullPath)
                        ' Every section below is looked up under the root element named
                        ' "paramesh". A file without that element is logged and nothing is read
                        ' from it.
                        If .GetElementsByTagName("paramesh").Count > 0 Then
                            ' Item returns the first child of the document with that name, which
                            ' is the root element. Each section below is in turn taken with Item
                            ' from the root's children.
                            With .Item("paramesh")
                                ' Select Case True again takes the first case that is true.
                                Select Case True
                                    ' A root whose version starts with "1.3" loads without asking.
                                    ' Any other version, or no version, asks the user, and
                                    ' declining ends the read before anything is applied. The
                                    ' empty first case is what lets an accepted version pass
                                    ' through.
                                    Case .HasAttribute("version") AndAlso .GetAttribute("version").Substring(0, 3) = "1.3"
                                    ' Reached only when the version test has failed. [Call].YesNo
                                    ' decides whether the read goes on.
                                    Case Not [Call].YesNo("00B18", "File: " & FullPath)
                                        Exit Sub
                                End Select

                                ' Each CallType reads only its own section. Other sections in the
                                ' same file are ignored.
                                Select Case CallType
                                    Case CallType.Environment
                                        ' GetElementsByTagName counts "environment" elements at
                                        ' any depth, while Item("environment") below takes the
                                        ' first direct child of the root.
                                        If Not IsNothing(EnvironmentID) AndAlso .GetElementsByTagName("environment").Count > 0 Then
                                            With .Item("environment")
                                                ' GetElementsByTagName returns every "file"
                                                ' descendant of the section in document order. A
                                                ' later element with the same id overwrites
                                                ' attributes set by an earlier one.
                                                For Each FileElement As XmlElement In .GetElementsByTagName("file")
                                                    With FileElement
                                                        If .HasAttribute("id") Then
                                                            ' A file element without an id is skipped without
                                                            ' any message.
                                                            Store.EnvironmentList(EnvironmentID).FileList(.GetAttribute("id")).ID = .GetAttribute("id")
                                                            ' Each attribute is applied only when present. An
                                                            ' absent attribute leaves the property as it was
                                                            ' before the read, which is why the writer can omit
                                                            ' values.
                                                            If .HasAttribute("name") Then
                                                                Store.EnvironmentList(EnvironmentID).FileList(.GetAttribute("id")).FileName = .GetAttribute("name")
                                                            End If
                                                            If .HasAttribute("format") Then
                                                                Store.EnvironmentList(EnvironmentID).FileList(.GetAttribute("id")).Format = .GetAttribute("format")
                                                            End If
                                                            If .HasAttribute("header") Then
                                                                Store.EnvironmentList(EnvironmentID).FileList(.GetAttribute("id")).Header = .GetAttribute("header")
                                                            End If
                                                            If .HasAttribute("read") Then
                                                                If Definition.IsBoolean(CObj(.GetAttribute("read"))) Then
                                                                    Store.EnvironmentList(EnvironmentID).FileList(.GetAttribute("id")).Read = Convert.ToBoolean(.GetAttribute("read"))
                                                                Else
                                                                    ' Errors name the element as "file[id]" plus the
                                                                    ' attribute, and are logged against the
                                                                    ' environment's source file.
                                                                    Instruction.Error.Append(Store.EnvironmentList(EnvironmentID).SourceFile, "file[" & .GetAttribute("id") & "]", "read")
                                                                End If
                                                            End If
                                                            ' source holds the path of the file definition's own
                                                            ' XML, which XML.File.Read loads as the fileMap.
                                                            If .HasAttribute("source") Then
                                                                Store.EnvironmentList(EnvironmentID).FileList(.GetAttribute("id")).SourceFile = .GetAttribute("source")
                                                            End If
                                                            If .HasAttribute("strict") Then
                                                                If Definition.IsBoolean(CObj(.GetAttribute("strict"))) Then
                                                                    Store.EnvironmentList(EnvironmentID).FileList(.GetAttribute("id")).Strict = Convert.ToBoolean(.GetAttribute("strict"))
                                                                Else
                                                                    Instruction.Error.Append(Store.EnvironmentList(EnvironmentID).SourceFile, "file[" & .GetAttribute("id") & "]", "strict")
                                                                End If
                                                            End If
                                                            If .HasAttribute("subroutine") Then
                                                                Store.EnvironmentList(EnvironmentID).FileList(.GetAttribute("id")).Subroutine = .GetAttribute("subroutine")
                                                            End If
                                                            If .HasAttribute("write") Then
                                                                If Definition.IsBoolean(CObj(.GetAttribute("write"))) Then
                                                                    Store.EnvironmentList(EnvironmentID).FileList(.GetAttribute("id")).Write = Convert.ToBoolean(.GetAttribute("write"))
                                                                Else
                                                                    Instruction.Error.Append(Store.EnvironmentList(EnvironmentID).SourceFile, "file[" & .GetAttribute("id") & "]", "write")
                                                                End If
                                                            End If
                                                        End If
                                                    End With
                                                Next
                                            End With
                                        Else
                                            ' A file without an environment section is logged
                                            ' against the environment's source file.
                                            Instruction.Error.Append(Store.EnvironmentList(EnvironmentID).SourceFile, "environment")
                                        End If
                                        ' Leaves the Select on CallType. Nothing else in this Read
                                        ' applies to an environment file.
                                        Exit Select
                                    Case CallType.File
                                        ' Needs a FileID and a fileMap element anywhere under the
                                        ' root. Item below then takes the first direct child of
                                        ' that name.
                                        If Not IsNothing(FileID) AndAlso .GetElementsByTagName("fileMap").Count > 0 Then
                                            With .Item("fileMap")
                                                ' Every parameter goes into the environment-wide
                                                ' ParameterList, keyed by its id, not into the file
                                                ' definition.
                                                For Each ParameterElement As XmlElement In .GetElementsByTagName("parameter")
                                                    With ParameterElement
                                                        ' A parameter element without an id is skipped
                                                        ' without any message.
                                                        If .HasAttribute("id") Then
                                                            If .HasAttribute("allowNothing") Then
                                                                If Definition.IsBoolean(CObj(.GetAttribute("allowNothing"))) Then
                                                                    ' allowNothing uses the IsBoolean gate like the
                                                                    ' other boolean attributes. Errors name the element
                                                                    ' as "parameter[id]" and are logged against the file
                                                                    ' definition's source.
                                                                    Store.EnvironmentList(EnvironmentID).ParameterList(.GetAttribute("id")).AllowNothing = Convert.ToBoolean(.GetAttribute("allowNothing"))
                                                                Else
                                                                    Instruction.Error.Append(Store.EnvironmentList(EnvironmentID).FileList(FileID).SourceFile, "parameter[" & .GetAttribute("id") & "]", "allowNothing")
                                                                End If
                                                            End If
                                                            If .HasAttribute("boundName") Then
                                                                ' boundName is a ':'-separated list, and empty
                                                                ' pieces are dropped, so "x::y:" gives two entries,
                                                                ' "x" and "y". The writer joins with the same
                                                                ' character, so a name containing ':' cannot survive
                                                                ' a save and reload.
                                                                Store.EnvironmentList(EnvironmentID).ParameterList(.GetAttribute("id")).BoundName = New List(Of String)(.GetAttribute("boundName").Split(":".ToCharArray, StringSplitOptions.RemoveEmptyEntries))
                                                            End If
                                                            If .HasAttribute("defaultValue") Then
                                                                ' defaultValue, description, name, format and units
                                                                ' are taken as plain text.
                                                                Store.EnvironmentList(EnvironmentID).ParameterList(.GetAttribute("id")).DefaultValue = .GetAttribute("defaultValue")
                                                            End If
                                                            If .HasAttribute("description") Then
                                                                Store.EnvironmentList(EnvironmentID).ParameterList(.GetAttribute("id")).Description = .GetAttribute("description")
                                                            End If
                                                            If .HasAttribute("name") Then
                                                                Store.EnvironmentList(EnvironmentID).ParameterList(.GetAttribute("id")).Name = .GetAttribute("name")
                                                            End If
                                                            If .HasAttribute("format") Then
                                                                Store.EnvironmentList(EnvironmentID).ParameterList(.GetAttribute("id")).Format = .GetAttribute("format")
                                                            End If
                                                            If .HasAttribute("maxLength") Then
                                                                ' Definition.IsInteger gates Convert.ToInt32.
                                                                ' maxLength text the check rejects is logged, and
                                                                ' MaxLength keeps its value.
                                                                Select Case Definition.IsInteger(CObj(.GetAttribute("maxLength")))
                                                                    Case True
                                                                        Store.EnvironmentList(EnvironmentID).ParameterList(.GetAttribute("id")).MaxLength = Convert.ToInt32(.GetAttribute("maxLength"))
                                                                    Case Else
                                                                        Instruction.Error.Append(Store.EnvironmentList(EnvironmentID).FileList(FileID).SourceFile, "parameter[" & .GetAttribute("id") & "]", "maxLength")
                                                                End Select
                                                            End If
                                                            ' range uses the same ':' list form, so "0:10" gives
                                                            ' the two entries "0" and "10".
                                                            If .HasAttribute("range") Then
                                                                Store.EnvironmentList(EnvironmentID).ParameterList(.GetAttribute("id")).Range.List = _
                                                                    New List(Of String)(.GetAttribute("range").Split(":".ToCharArray, StringSplitOptions.RemoveEmptyEntries))
                                                            End If
                                                            If .HasAttribute("rangeSet") Then
                                                                Select Case True
                                                                    ' "DISCONTINUOUS" contains "CONTINUOUS" as a
                                                                    ' substring, so this case has to exclude it. Without
                                                                    ' the exclusion a value such as "Discontinuous"
                                                                    ' would be caught here, because Select Case True
                                                                    ' takes the first case that is true.
                                                                    Case .GetAttribute("rangeSet").ToUpper.Contains("CONTINUOUS") AndAlso Not .GetAttribute("rangeSet").ToUpper.Contains("DISCONTINUOUS")
                                                                        Store.EnvironmentList(EnvironmentID).ParameterList(.GetAttribute("id")).Range.Type = [Enum].Range.Continuous
                                                                    ' DISCONTINUOUS and DISCRETE both map to Discrete.
                                                                    ' The writer's Range.Type.ToString gives "Discrete",
                                                                    ' which this case reads back.
                                                                    Case .GetAttribute("rangeSet").ToUpper.Contains("DISCONTINUOUS") OrElse _
                                                                        .GetAttribute("rangeSet").ToUpper.Contains("DISCRETE")
                                                                        Store.EnvironmentList(EnvironmentID).ParameterList(.GetAttribute("id")).Range.Type = [Enum].Range.Discrete
                                                                    ' Because these are substring tests, any text
                                                                    ' containing the word matches, whatever surrounds
                                                                    ' it.
                                                                    Case .GetAttribute("rangeSet").ToUpper.Contains("GREATERTHANOREQUALTO")
                                                                        Store.EnvironmentList(EnvironmentID).ParameterList(.GetAttribute("id")).Range.Type = [Enum].Range.GreaterThanOrEqualTo
                                                                    Case .GetAttribute("rangeSet").ToUpper.Contains("LESSTHANOREQUALTO")
                                                                        Store.EnvironmentList(EnvironmentID).ParameterList(.GetAttribute("id")).Range.Type = [Enum].Range.LessThanOrEqualTo
                                                                    ' The member name "NoRangeSet" upper-cases to
                                                                    ' NORANGESET, so this case reads that name back.
                                                                    Case .GetAttribute("rangeSet").ToUpper.Contains("NORANGESET")
                                                                        Store.EnvironmentList(EnvironmentID).ParameterList(.GetAttribute("id")).Range.Type = [Enum].Range.NoRangeSet
                                                                    Case Else
                                                                        Instruction.Error.Append(Store.EnvironmentList(EnvironmentID).FileList(FileID).SourceFile, "parameter[" & .GetAttribute("id") & "]", "rangeSet")
                                                                End Select
                                                            End If
                                                            If .HasAttribute("units") Then
                                                                Store.EnvironmentList(EnvironmentID).ParameterList(.GetAttribute("id")).Units = .GetAttribute("units")
                                                            End If
                                                            ' type is upper-cased and matched by substring in
                                                            ' the order BOOLEAN, CHAR, INTEGER, REAL, STRING,
                                                            ' and the first match wins. Text matching none of
                                                            ' them is logged, and Type is left unchanged.
                                                            If .HasAttribute("type") Then
                                                                Select Case True
                                                                    ' BOOLEAN is tested first, then CHAR, INTEGER, REAL
                                                                    ' and STRING. The names the writer produces with
                                                                    ' Type.ToString, such as "Real", read back here.
                                                                    Case .GetAttribute("type").ToUpper.Contains("BOOLEAN")
                                                                        Store.EnvironmentList(EnvironmentID).ParameterList(.GetAttribute("id")).Type = [Enum].Type.Boolean
                                                                    Case .GetAttribute("type").ToUpper.Contains("CHAR")
                                                                        Store.EnvironmentList(EnvironmentID).ParameterList(.GetAttribute("id")).Type = [Enum].Type.[Char]
                                                                    Case .GetAttribute("type").ToUpper.Contains("INTEGER")
                                                                        Store.EnvironmentList(EnvironmentID).ParameterList(.GetAttribute("id")).Type = [Enum].Type.Integer
                                                                    Case .GetAttribute("type").ToUpper.Contains("REAL")
                                                                        Store.EnvironmentList(EnvironmentID).ParameterList(.GetAttribute("id")).Type = [Enum].Type.Real
                                                                    Case .GetAttribute("type").ToUpper.Contains("STRING")
                                                                        Store.EnvironmentList(EnvironmentID).ParameterList(.GetAttribute("id")).Type = [Enum].Type.[String]
                                                                    Case Else
                                                                        Instruction.Error.Append(Store.EnvironmentList(EnvironmentID).FileList(FileID).SourceFile, "parameter[" & .GetAttribute("id") & "]", "type")
                                                                End Select
                                                            End If
                                                        End If
                                                    End With
                                                Next
                                            End With
                                            ' Parameters are read in the loop above before any
                                            ' field is handled. A field's parameterId can
                                            ' therefore find a parameter defined anywhere in the
                                            ' same fileMap, even after the field. Keep this order.
                                            With .Item("fileMap")
                                                ' Fields are looked up in the environment-wide
                                                ' DeveloperList by id. Each field element also
                                                ' records this file's id on its entry.
                                                For Each FieldElement As XmlElement In .GetElementsByTagName("field")
                                                    With FieldElement
                                                        ' A field element without an id is skipped without
                                                        ' any message.
                                                        If .HasAttribute("id") Then
                                                            ' ID is set from the attribute, so after a read the
                                                            ' entry's own ID matches its DeveloperList key.
                                                            CType(Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")), Marvel.Definition.Field).ID = .GetAttribute("id")
                                                            ' FileID ties each field to the file definition
                                                            ' being read.
                                                            CType(Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")), Marvel.Definition.Field).FileID = Store.EnvironmentList(EnvironmentID).FileList(FileID).ID
                                                            If .HasAttribute("contextMenu") Then
                                                                ' contextMenu fills AllowContextMenu through the
                                                                ' IsBoolean gate.
                                                                Select Case Definition.IsBoolean(CObj(.GetAttribute("contextMenu")))
                                                                    Case True
                                                                        CType(Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")), Marvel.Definition.Field).AllowContextMenu = Convert.ToBoolean(.GetAttribute("contextMenu"))
                                                                    Case Else
                                                                        Instruction.Error.Append(Store.EnvironmentList(EnvironmentID).FileList(FileID).SourceFile, "field[" & .GetAttribute("id") & "]", "contextMenu")
                                                                End Select
                                                            End If
                                                            ' controlType is lower-cased and matched by
                                                            ' substring, so the name "CheckBox" produced by
                                                            ' ToString reads back as checkbox.
                                                            If .HasAttribute("controlType") Then
                                                                Select Case True
                                                                    ' Tested in the order checkbox, combobox,
                                                                    ' radiobutton, textbox. Text matching none of them
                                                                    ' is logged, and ControlType keeps its value.
                                                                    Case .GetAttribute("controlType").ToLower.Contains("checkbox")
                                                                        CType(Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")), Marvel.Definition.Field).ControlType = [Enum].Control.CheckBox
                                                                    Case .GetAttribute("controlType").ToLower.Contains("combobox")
                                                                        CType(Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")), Marvel.Definition.Field).ControlType = [Enum].Control.ComboBox
                                                                    Case .GetAttribute("controlType").ToLower.Contains("radiobutton")
                                                                        CType(Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")), Marvel.Definition.Field).ControlType = [Enum].Control.RadioButton
                                                                    Case .GetAttribute("controlType").ToLower.Contains("textbox")
                                                                        CType(Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")), Marvel.Definition.Field).ControlType = [Enum].Control.TextBox
                                                                    Case Else
                                                                        Instruction.Error.Append(Store.EnvironmentList(EnvironmentID).FileList(FileID).SourceFile, "field[" & .GetAttribute("id") & "]", "controlType")
                                                                End Select
                                                            End If
                                                            If .HasAttribute("name") Then
                                                                ' The name attribute carries the block id of the
                                                                ' entry, matching what the writer stores from
                                                                ' Block.ID.
                                                                Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")).Block.ID = .GetAttribute("name")
                                                            End If
                                                            If .HasAttribute("header") Then
                                                                ' header, seek, sorted and upperBound fill the Block
                                                                ' part of the entry. Their errors name the element
                                                                ' as "block[id]".
                                                                Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")).Block.Header = .GetAttribute("header")
                                                            End If
                                                            If .HasAttribute("seek") Then
                                                                Select Case Definition.IsBoolean(CObj(.GetAttribute("seek")))
                                                                    Case True
                                                                        Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")).Block.Seek = Convert.ToBoolean(.GetAttribute("seek"))
                                                                    Case Else
                                                                        Instruction.Error.Append(Store.EnvironmentList(EnvironmentID).FileList(FileID).SourceFile, "block[" & .GetAttribute("id") & "]", "seek")
                                                                End Select
                                                            End If
                                                            If .HasAttribute("sorted") Then
                                                                Select Case Definition.IsBoolean(CObj(.GetAttribute("sorted")))
                                                                    Case True
                                                                        Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")).Block.Sorted = Convert.ToBoolean(.GetAttribute("sorted"))
                                                                    Case Else
                                                                        Instruction.Error.Append(Store.EnvironmentList(EnvironmentID).FileList(FileID).SourceFile, "block[" & .GetAttribute("id") & "]", "sorted")
                                                                End Select
                                                            End If
                                                            If .HasAttribute("upperBound") Then
                                                                Select Case Definition.IsInteger(CObj(.GetAttribute("upperBound")))
                                                                    Case True
                                                                        Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")).Block.UpperBound = Convert.ToInt32(.GetAttribute("upperBound"))
                                                                    Case Else
                                                                        Instruction.Error.Append(Store.EnvironmentList(EnvironmentID).FileList(FileID).SourceFile, "block[" & .GetAttribute("id") & "]", "upperBound")
                                                                End Select
                                                            End If
                                                            If .HasAttribute("bound") Then
                                                                ' Validation splits on ':' without dropping empty
                                                                ' pieces, while the stored list drops them. So every
                                                                ' piece, including an empty one between two colons,
                                                                ' must pass IsInteger for the attribute to be
                                                                ' accepted. "10:20" gives the list "10", "20".
                                                                Select Case .GetAttribute("bound").Split(":"c).All(Function(Bound) Definition.IsInteger(CObj(Bound)))
                                                                    Case True
                                                                        CType(Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")), Marvel.Definition.Field).Bound = _
                                                                            New List(Of String)(.GetAttribute("bound").Split(":".ToCharArray, StringSplitOptions.RemoveEmptyEntries))
                                                                    Case Else
                                                                        Instruction.Error.Append(Store.EnvironmentList(EnvironmentID).FileList(FileID).SourceFile, "field[" & .GetAttribute("id") & "]", "bound")
                                                                End Select
                                                            End If
                                                            If .HasAttribute("column") Then
                                                                Select Case Definition.IsInteger(CObj(.GetAttribute("column")))
                                                                    Case True
                                                                        ' column is the 1-based character position used by
                                                                        ' XML.Field.Read and XML.Field.Write and in the Map
                                                                        ' key.
                                                                        Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")).Column = Convert.ToInt32(.GetAttribute("column"))
                                                                    Case Else
                                                                        Instruction.Error.Append(Store.EnvironmentList(EnvironmentID).FileList(FileID).SourceFile, "field[" & .GetAttribute("id") & "]", "column")
                                                                End Select
                                                            End If
                                                            If .HasAttribute("block") Then
                                                                ' block names the Block entry that this counter
                                                                ' refers to.
                                                                Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")).Counter.BlockID = .GetAttribute("block")
                                                            End If
                                                            If .HasAttribute("developer") Then
                                                                Select Case Definition.IsBoolean(CObj(.GetAttribute("developer")))
                                                                    Case True
                                                                        ' Developer decides whether XML.Field.Write includes
                                                                        ' the entry when it writes a data file.
                                                                        Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")).Developer = Convert.ToBoolean(.GetAttribute("developer"))
                                                                    Case Else
                                                                        Instruction.Error.Append(Store.EnvironmentList(EnvironmentID).FileList(FileID).SourceFile, "field[" & .GetAttribute("id") & "]", "developer")
                                                                End Select
                                                            End If
                                                            If .HasAttribute("dynamicHelp") Then
                                                                Select Case Definition.IsBoolean(CObj(.GetAttribute("dynamicHelp")))
                                                                    Case True
                                                                        CType(Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")), Marvel.Definition.Field).DynamicHelp = Convert.ToBoolean(.GetAttribute("dynamicHelp"))
                                                                    Case Else
                                                                        Instruction.Error.Append(Store.EnvironmentList(EnvironmentID).FileList(FileID).SourceFile, "field[" & .GetAttribute("id") & "]", "dynamicHelp")
                                                                End Select
                                                            End If
                                                            If .HasAttribute("dynamicHelpFormPosition") Then
                                                                Select Case True
                                                                    ' Tested in the order AUTOMATIC, BOTTOM, LEFT,
                                                                    ' RIGHT, TOP. The member names the writer produces
                                                                    ' read back here.
                                                                    Case .GetAttribute("dynamicHelpFormPosition").ToUpper.Contains("AUTOMATIC")
                                                                        CType(Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")), Marvel.Definition.Field).DynamicHelpFormPosition = [Enum].DynamicHelpFormPosition.Automatic
                                                                    Case .GetAttribute("dynamicHelpFormPosition").ToUpper.Contains("BOTTOM")
                                                                        CType(Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")), Marvel.Definition.Field).DynamicHelpFormPosition = [Enum].DynamicHelpFormPosition.Bottom
                                                                    Case .GetAttribute("dynamicHelpFormPosition").ToUpper.Contains("LEFT")
                                                                        CType(Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")), Marvel.Definition.Field).DynamicHelpFormPosition = [Enum].DynamicHelpFormPosition.Left
                                                                    Case .GetAttribute("dynamicHelpFormPosition").ToUpper.Contains("RIGHT")
                                                                        CType(Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")), Marvel.Definition.Field).DynamicHelpFormPosition = [Enum].DynamicHelpFormPosition.Right
                                                                    Case .GetAttribute("dynamicHelpFormPosition").ToUpper.Contains("TOP")
                                                                        CType(Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")), Marvel.Definition.Field).DynamicHelpFormPosition = [Enum].DynamicHelpFormPosition.Top
                                                                    Case Else
                                                                        Instruction.Error.Append(Store.EnvironmentList(EnvironmentID).FileList(FileID).SourceFile, "field[" & .GetAttribute("id") & "]", "dynamicHelpFormPosition")
                                                                End Select
                                                            End If
                                                            ' The substrings are tested in the order shown and
                                                            ' the first match wins. Type text that contains none
                                                            ' of the four words is logged, and FieldType is left
                                                            ' unchanged.
                                                            If .HasAttribute("type") Then
                                                                Select Case True
                                                                    Case .GetAttribute("type").ToUpper.Contains("BLOCK")
                                                                        ' BLOCK is tested first, so a type text that
                                                                        ' contains both BLOCK and FIELD is read as Block.
                                                                        Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")).FieldType = [Enum].Field.Block
                                                                    Case .GetAttribute("type").ToUpper.Contains("COUNTER")
                                                                        Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")).FieldType = [Enum].Field.Counter
                                                                    Case .GetAttribute("type").ToUpper.Contains("FIELD")
                                                                        Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")).FieldType = [Enum].Field.Field
                                                                    Case .GetAttribute("type").ToUpper.Contains("FIXED")
                                                                        Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")).FieldType = [Enum].Field.Fixed
                                                                        ' GetAttribute returns an empty string for a missing
                                                                        ' attribute, so a Fixed field without value keeps
                                                                        ' its current Value.
                                                                        If .GetAttribute("value").Length > 0 Then
                                                                            CType(Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")), Marvel.Definition.Field).Value = .GetAttribute("value")
                                                                        End If
                                                                    Case Else
                                                                        Instruction.Error.Append(Store.EnvironmentList(EnvironmentID).FileList(FileID).SourceFile, "field[" & .GetAttribute("id") & "]", "type")
                                                                End Select
                                                            End If
                                                            If .HasAttribute("lastChar") Then
                                                                Select Case Definition.IsChar(CObj(.GetAttribute("lastChar")))
                                                                    Case True
                                                                        ' IsChar gates Convert.ToChar, which on a string
                                                                        ' accepts exactly one character.
                                                                        Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")).LastChar = Convert.ToChar(.GetAttribute("lastChar"))
                                                                    Case Else
                                                                        Instruction.Error.Append(Store.EnvironmentList(EnvironmentID).FileList(FileID).SourceFile, "field[" & .GetAttribute("id") & "]", "lastChar")
                                                                End Select
                                                            End If
                                                            If .HasAttribute("line") Then
                                                                Select Case Definition.IsInteger(CObj(.GetAttribute("line")))
                                                                    Case True
                                                                        ' line is the 1-based line in the data file, with
                                                                        ' any header line counted.
                                                                        Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")).Line = Convert.ToInt32(.GetAttribute("line"))
                                                                    Case Else
                                                                        Instruction.Error.Append(Store.EnvironmentList(EnvironmentID).FileList(FileID).SourceFile, "field[" & .GetAttribute("id") & "]", "line")
                                                                End Select
                                                            End If
                                                            If .HasAttribute("optimize") Then
                                                                Select Case Definition.IsBoolean(CObj(.GetAttribute("optimize")))
                                                                    Case True
                                                                        ' optimize uses the IsBoolean gate.
                                                                        CType(Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")), Marvel.Definition.Field).Optimize = Convert.ToBoolean(.GetAttribute("optimize"))
                                                                    Case Else
                                                                        Instruction.Error.Append(Store.EnvironmentList(EnvironmentID).FileList(FileID).SourceFile, "field[" & .GetAttribute("id") & "]", "optimize")
                                                                End Select
                                                            End If
                                                            ' Padding.ToString writes "Left" or "NotSet", which
                                                            ' lower-case to the "left" and "notset" matched
                                                            ' here. Right is never written, because it is the
                                                            ' value the writer omits.
                                                            If .HasAttribute("paddingType") Then
                                                                Select Case True
                                                                    ' left is tested first, then notset, then right.
                                                                    Case .GetAttribute("paddingType").ToLower.Contains("left")
                                                                        CType(Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")), Marvel.Definition.Field).Padding = [Enum].Padding.Left
                                                                    Case .GetAttribute("paddingType").ToLower.Contains("notset")
                                                                        CType(Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")), Marvel.Definition.Field).Padding = [Enum].Padding.NotSet
                                                                    Case .GetAttribute("paddingType").ToLower.Contains("right")
                                                                        CType(Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")), Marvel.Definition.Field).Padding = [Enum].Padding.Right
                                                                    Case Else
                                                                        Instruction.Error.Append(Store.EnvironmentList(EnvironmentID).FileList(FileID).SourceFile, "field[" & .GetAttribute("id") & "]", "paddingType")
                                                                End Select
                                                            End If
                                                            ' Copies the referenced parameter's properties onto
                                                            ' the field, so the field takes its AllowNothing,
                                                            ' bound names, default, description, name, length,
                                                            ' range and units from the shared definition.
                                                            ' ParameterID is set first, so an unknown id is
                                                            ' still stored on the field but copies nothing, and
                                                            ' it is logged.
                                                            If .HasAttribute("parameterId") Then
                                                                ' The entry is cast to Parameter, which carries the
                                                                ' ParameterID and the properties copied below.
                                                                CType(Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")), Marvel.Definition.Parameter).ParameterID = .GetAttribute("parameterId")
                                                                ' Because parameters were read first, this finds any
                                                                ' parameter of the same fileMap, as well as any
                                                                ' parameter already in ParameterList from an earlier
                                                                ' read.
                                                                If Store.EnvironmentList(EnvironmentID).ParameterList.ContainsKey(.GetAttribute("parameterId")) Then
                                                                    ' Each property is copied from the shared parameter
                                                                    ' and overwrites the field's own one. The field's
                                                                    ' Value is not among them.
                                                                    CType(Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")), Marvel.Definition.Parameter).AllowNothing = Store.EnvironmentList(EnvironmentID).ParameterList(.GetAttribute("parameterId")).AllowNothing
                                                                    CType(Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")), Marvel.Definition.Parameter).BoundName = Store.EnvironmentList(EnvironmentID).ParameterList(.GetAttribute("parameterId")).BoundName
                                                                    CType(Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")), Marvel.Definition.Parameter).DefaultValue = Store.EnvironmentList(EnvironmentID).ParameterList(.GetAttribute("parameterId")).DefaultValue
                                                                    CType(Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")), Marvel.Definition.Parameter).Description = Store.EnvironmentList(EnvironmentID).ParameterList(.GetAttribute("parameterId")).Description
                                                                    CType(Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")), Marvel.Definition.Parameter).Name = Store.EnvironmentList(EnvironmentID).ParameterList(.GetAttribute("parameterId")).Name
                                                                    CType(Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")), Marvel.Definition.Parameter).MaxLength = Store.EnvironmentList(EnvironmentID).ParameterList(.GetAttribute("parameterId")).MaxLength
                                                                    CType(Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")), Marvel.Definition.Parameter).Range.List = Store.EnvironmentList(EnvironmentID).ParameterList(.GetAttribute("parameterId")).Range.List
                                                                    CType(Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")), Marvel.Definition.Parameter).Range.Type = Store.EnvironmentList(EnvironmentID).ParameterList(.GetAttribute("parameterId")).Range.Type
                                                                    CType(Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")), Marvel.Definition.Parameter).Units = Store.EnvironmentList(EnvironmentID).ParameterList(.GetAttribute("parameterId")).Units
                                                                    CType(Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")), Marvel.Definition.Parameter).Type = Store.EnvironmentList(EnvironmentID).ParameterList(.GetAttribute("parameterId")).Type
                                                                Else
                                                                    Instruction.Error.Append(Store.EnvironmentList(EnvironmentID).FileList(FileID).SourceFile, "field[" & .GetAttribute("id") & "]", "parameterId")
                                                                End If
                                                            End If
                                                            If .HasAttribute("verify") Then
                                                                ' verify uses the IsBoolean gate.
                                                                Select Case Definition.IsBoolean(CObj(.GetAttribute("verify")))
                                                                    Case True
                                                                        CType(Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")), Marvel.Definition.Field).Verify = Convert.ToBoolean(.GetAttribute("verify"))
                                                                    Case Else
                                                                        Instruction.Error.Append(Store.EnvironmentList(EnvironmentID).FileList(FileID).SourceFile, "field[" & .GetAttribute("id") & "]", "verify")
                                                                End Select
                                                            End If

                                                            If Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")).Line > 0 And Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")).Column > 0 Then
                                                                Store.EnvironmentList(EnvironmentID).FileList(FileID).Map(Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")).Line.ToString & "." & Store.EnvironmentList(EnvironmentID).DeveloperList(.GetAttribute("id")).Column.ToString) = .GetAttribute("id")
                                                            End If
                                                        End If
                                                    End With
                                                Next
                                            End With
                                        Else
                                            ' A file without a fileMap section is logged against
                                            ' the file definition's source file.
                                            Instruction.Error.Append(Store.EnvironmentList(EnvironmentID).FileList(FileID).SourceFile, "fileMap")
                                        End If
                                    ' A session file holds an environment element with file and
                                    ' field children. The field values go into the current
                                    ' environment, Store.Environment.
                                    Case CallType.Session
                                        ' Entry holds the looked-up DeveloperList item, so each
                                        ' attribute can be cast to the Parameter or Field part it
                                        ' sets.
                                        Dim Entry As Marvel.Definition.Developer
                                        ' Elements named environment are found at any depth. The
                                        ' loop stops after the first one.
                                        For Each EnvironmentElement As XmlElement In .GetElementsByTagName("environment")
                                            With Store
                                                ' A known id is applied as the current environment
                                                ' before any field value is read.
                                                If EnvironmentElement.HasAttribute("id") AndAlso .EnvironmentList.ContainsKey(EnvironmentElement.GetAttribute("id")) Then
                                                    ' The field lookups below go through
                                                    ' Store.Environment, not through this id.
                                                    .EnvironmentID = EnvironmentElement.GetAttribute("id")
                                                ElseIf EnvironmentElement.HasAttribute("id") Then
                                                    ' An environment id missing from EnvironmentList
                                                    ' makes the code ask the user. Declining skips all
                                                    ' field values. Accepting lets the user pick an
                                                    ' environment, and the values go to it through
                                                    ' Store.Environment.
                                                    If Not .EnvironmentList.ContainsKey(EnvironmentElement.GetAttribute("id")) AndAlso Not [Call].YesNo("00B19", "Old Environment: " & EnvironmentElement.GetAttribute("id")) Then
                                                        ' Exit For leaves the environment loop before the
                                                        ' field loop. The LoadSession calls after the loop
                                                        ' still run.
                                                        Exit For
                                                    End If
                                                    ' After the prompt, the field values go to whatever
                                                    ' Store.Environment is at that point.
                                                    Instruction.SelectEnvironment()
                                                End If
                                            End With
                                            ' The file id is required but otherwise unused,
                                            ' because fields are looked up environment-wide by
                                            ' their own id.
                                            For Each FileElement As XmlElement In EnvironmentElement.GetElementsByTagName("file")
                                                If FileElement.HasAttribute("id") Then
                                                    ' Field elements are found at any depth under the
                                                    ' file element.
                                                    For Each FieldElement As XmlElement In FileElement.GetElementsByTagName("field")
                                                        With FieldElement
                                                            If .HasAttribute("id") Then
                                                                ' DeveloperList is indexed directly with the field
                                                                ' id from the session file.
                                                                Entry = Store.Environment.DeveloperList(.GetAttribute("id"))
                                                                If .HasAttribute("defaultValue") Then
                                                                    ' defaultValue goes to the field's own Parameter
                                                                    ' part, not to the shared ParameterList entry.
                                                                    CType(Entry, Marvel.Definition.Parameter).DefaultValue = .GetAttribute("defaultValue")
                                                                End If
                                                                If .HasAttribute("value") Then
                                                                    ' value is stored as text, without checks.
                                                                    CType(Entry, Marvel.Definition.Field).Value = .GetAttribute("value")
                                                                End If
                                                                If .HasAttribute("backupValue") Then
                                                                    ' backupValue is ':'-separated, with empty pieces
                                                                    ' dropped.
                                                                    CType(Entry, Marvel.Definition.Field).BackupValue = New List(Of String)(.GetAttribute("backupValue").Split(":".ToCharArray, StringSplitOptions.RemoveEmptyEntries))
                                                                End If
                                                                If .HasAttribute("dynamicHelpLock") Then
                                                                    ' The session booleans use the IsBoolean gate.
                                                                    ' Errors name "field[id]" and are logged against
                                                                    ' Instruction.SessionFile, not FullPath.
                                                                    Select Case Definition.IsBoolean(CObj(.GetAttribute("dynamicHelpLock")))
                                                                        Case True
                                                                            CType(Entry, Marvel.Definition.Field).DynamicHelpLock = Convert.ToBoolean(.GetAttribute("dynamicHelpLock"))
                                                                        Case Else
                                                                            Instruction.Error.Append(Instruction.SessionFile, "field[" & .GetAttribute("id") & "]", "dynamicHelpLock")
                                                                    End Select
                                                                End If
                                                                If .HasAttribute("modified") Then
                                                                    Select Case Definition.IsBoolean(CObj(.GetAttribute("modified")))
                                                                        Case True
                                                                            CType(Entry, Marvel.Definition.Field).Modified = Convert.ToBoolean(.GetAttribute("modified"))
                                                                        Case Else
                                                                            Instruction.Error.Append(Instruction.SessionFile, "field[" & .GetAttribute("id") & "]", "modified")
                                                                    End Select
                                                                End If
                                                                If .HasAttribute("showWarning") Then
                                                                    Select Case Definition.IsBoolean(CObj(.GetAttribute("showWarning")))
                                                                        Case True
                                                                            CType(Entry, Marvel.Definition.Field).ShowWarning = Convert.ToBoolean(.GetAttribute("showWarning"))
                                                                        Case Else
                                                                            Instruction.Error.Append(Instruction.SessionFile, "field[" & .GetAttribute("id") & "]", "showWarning")
                                                                    End Select
                                                                End If
                                                                If .HasAttribute("optimize") Then
                                                                    Select Case Definition.IsBoolean(CObj(.GetAttribute("optimize")))
                                                                        Case True
                                                                            CType(Entry, Marvel.Definition.Field).Optimize = Convert.ToBoolean(.GetAttribute("optimize"))
                                                                        Case Else
                                                                            Instruction.Error.Append(Instruction.SessionFile, "field[" & .GetAttribute("id") & "]", "optimize")
                                                                    End Select
                                                                End If
                                                                If .HasAttribute("verify") Then
                                                                    Select Case Definition.IsBoolean(CObj(.GetAttribute("verify")))
                                                                        Case True
                                                                            CType(Entry, Marvel.Definition.Field).Verify = Convert.ToBoolean(.GetAttribute("verify"))
                                                                        Case Else
                                                                            Instruction.Error.Append(Instruction.SessionFile, "field[" & .GetAttribute("id") & "]", "verify")
                                                                    End Select
                                                                End If
                                                            End If
                                                        End With
                                                    Next
                                                End If
                                            Next
                                            ' Only the first environment element of a session is
                                            ' applied, because the loop ends after it.
                                            Exit For
                                        Next
                                        ' These calls run after the environment loop in every
                                        ' case, including when the field values were skipped
                                        ' above. Each receives the whole loaded Document.
                                        With Store
                                            ' When the current environment's SourceFile has a .dll
                                            ' extension, the whole Document is handed to
                                            ' [Interface].[Call].Environment.LoadSession. The test
                                            ' uses Store.Environment's source, not the id read
                                            ' above.
                                            If System.IO.Path.GetExtension(.Environment.SourceFile).ToLower.Contains("dll") Then [Interface].[Call].Environment.LoadSession(Document)
                                            ' The optimizer hook receives the Document only when
                                            ' the current optimizer's source file exists on disk.
                                            If System.IO.File.Exists(.Optimizer.SourceFile) Then [Interface].[Call].Optimizer.LoadSession(Document)
                                        End With
                                        ' Leaves the Select on CallType.
                                        Exit Select
                                    Case CallType.Setting
                                        ' The system section is required. Without it the file is
                                        ' logged as missing "system", and nothing is applied.
                                        If .GetElementsByTagName("system").Count > 0 Then
                                            With .Item("system")
                                                ' message elements are found at any depth under
                                                ' system.
                                                For Each MessageElement As XmlElement In .GetElementsByTagName("message")
                                                    With MessageElement
                                                        ' A message preference is applied only when the
                                                        ' element has both id and preference.
                                                        If .HasAttribute("id") AndAlso .HasAttribute("preference") Then
                                                            ' MessageList is indexed directly by the id from the
                                                            ' file.
                                                            Store.MessageList(.GetAttribute("id")).Preference = .GetAttribute("preference")
                                                        End If
                                                    End With
                                                Next
                                                ' An extension whose type contains OPTIMIZE is
                                                ' registered as an optimizer keyed by its source
                                                ' path, and the same path is passed as both
                                                ' constructor arguments. Any other type is logged.
                                                For Each ExtensionElement As XmlElement In .GetElementsByTagName("extension")
                                                    With ExtensionElement
                                                        ' The non-short-circuit And evaluates both
                                                        ' HasAttribute calls. An element missing either
                                                        ' attribute is skipped without any message.
                                                        If .HasAttribute("source") And .HasAttribute("type") Then
                                                            If .GetAttribute("type").ToUpper.Contains("OPTIMIZE") Then
                                                                ' A new Optimizer object replaces any entry under
                                                                ' the same key.
                                                                Store.OptimizerList(.GetAttribute("source")) = New Marvel.Definition.Optimizer(.GetAttribute("source"), .GetAttribute("source"))
                                                            Else
                                                                ' The error names the element as "source[path]" and
                                                                ' is logged against FullPath.
                                                                Instruction.Error.Append(FullPath, "source[" & .GetAttribute("source") & "]", "type")
                                                            End If
                                                        End If
                                                    End With
                                                Next
                                                ' An optimizer element needs both id and source,
                                                ' while name is optional.
                                                For Each OptimizerElement As XmlElement In .GetElementsByTagName("optimizer")
                                                    With OptimizerElement
                                                        ' These elements are read after the extensions, so
                                                        ' for a key present in both, the SourceFile and Name
                                                        ' set here are applied last.
                                                        If .HasAttribute("id") And .HasAttribute("source") Then
                                                            ' OptimizerList is indexed directly by id.
                                                            Store.OptimizerList(.GetAttribute("id")).SourceFile = .GetAttribute("source")
                                                            If .HasAttribute("name") Then
                                                                Store.OptimizerList(.GetAttribute("id")).Name = .GetAttribute("name")
                                                            End If
                                                        End If
                                                    End With
                                                Next
                                                ' environment elements are found at any depth under
                                                ' system, and each one is keyed by its id.
                                                For Each EnvironmentElement As XmlElement In .GetElementsByTagName("environment")
                                                    With EnvironmentElement
                                                        ' An environment element without an id is skipped.
                                                        If .HasAttribute("id") Then
                                                            ' ID is set from the attribute, so the entry's ID
                                                            ' matches its key.
                                                            Store.EnvironmentList(.GetAttribute("id")).ID = .GetAttribute("id")
                                                            If .HasAttribute("definition") Then
                                                                ' The definition attribute holds the environment's
                                                                ' ParameterFile path.
                                                                Store.EnvironmentList(.GetAttribute("id")).ParameterFile = .GetAttribute("definition")
                                                            End If
                                                            If .HasAttribute("name") Then
                                                                Store.EnvironmentList(.GetAttribute("id")).Name = .GetAttribute("name")
                                                            End If
                                                            If .HasAttribute("executable") Then
                                                                Store.EnvironmentList(.GetAttribute("id")).Executable = .GetAttribute("executable")
                                                            End If
                                                            If .HasAttribute("help") Then
                                                                Store.EnvironmentList(.GetAttribute("id")).HelpFile = .GetAttribute("help")
                                                            End If
                                                            If .HasAttribute("optimizer") Then
                                                                Store.EnvironmentList(.GetAttribute("id")).PreferredOptimizer = .GetAttribute("optimizer")
                                                            End If
                                                            If .HasAttribute("sample") Then
                                                                Store.EnvironmentList(.GetAttribute("id")).SampleDirectory = .GetAttribute("sample")
                                                            End If
                                                            If .HasAttribute("source") Then
                                                                ' source becomes the environment's SourceFile, which
                                                                ' XML.Environment.Read loads.
                                                                Store.EnvironmentList(.GetAttribute("id")).SourceFile = .GetAttribute("source")
                                                            End If
                                                            If .HasAttribute("supportsDeveloper") Then
                                                                ' supportsDeveloper uses the IsBoolean gate. Errors
                                                                ' name "environment[id]".
                                                                If Definition.IsBoolean(CObj(.GetAttribute("supportsDeveloper"))) Then
                                                                    Store.EnvironmentList(.GetAttribute("id")).SupportsDeveloper = Convert.ToBoolean(.GetAttribute("supportsDeveloper"))
                                                                Else
                                                                    Instruction.Error.Append(FullPath, "environment[" & .GetAttribute("id") & "]", "supportsDeveloper")
                                                                End If
                                                            End If
                                                        End If
                                                    End With
                                                Next
                                                ' Only the first setting child of system is read.
                                                ' Its attributes map to Store properties.
                                                If .GetElementsByTagName("setting").Count > 0 Then
                                                    With .Item("setting")
                                                        If .HasAttribute("admin") Then
                                                            ' The admin text is stored as it is.
                                                            Store.Administrator = .GetAttribute("admin")
                                                        End If
                                                        If .HasAttribute("details") Then
                                                            If Definition.IsBoolean(CObj(.GetAttribute("details"))) Then
                                                                ' details sets Store.DynamicHelp, as the DETAILS
                                                                ' entry does in the ASCII format.
                                                                Store.DynamicHelp = Convert.ToBoolean(.GetAttribute("details"))
                                                            Else
                                                                Instruction.Error.Append(FullPath, "setting", "details")
                                                            End If
                                                        End If
                                                        If .HasAttribute("environmentId") Then
                                                            ' The id is stored without a check against
                                                            ' EnvironmentList.
                                                            Store.EnvironmentID = .GetAttribute("environmentId")
                                                        End If
                                                        If .HasAttribute("history") Then
                                                            ' history is split on '>', and empty pieces are
                                                            ' dropped, so "a>b>>c" gives three entries. The
                                                            ' writer joins with '>', so an entry containing '>'
                                                            ' reads back as two.
                                                            Store.History = New List(Of String)(.GetAttribute("history").Split(">".ToCharArray, StringSplitOptions.RemoveEmptyEntries))
                                                        End If
                                                        If .HasAttribute("lock") Then
                                                            ' The lock text is stored as it is.
                                                            Store.Lock = .GetAttribute("lock")
                                                        End If
                                                        If .HasAttribute("logScript") Then
                                                            If Definition.IsBoolean(CObj(.GetAttribute("logScript"))) Then
                                                                ' logScript, optimize, verify and update all use the
                                                                ' IsBoolean gate. Their errors name the setting
                                                                ' element and the attribute.
                                                                Store.LogScript = Convert.ToBoolean(.GetAttribute("logScript"))
                                                            Else
                                                                Instruction.Error.Append(FullPath, "setting", "logScript")
                                                            End If
                                                        End If
                                                        If .HasAttribute("optimize") Then
                                                            If Definition.IsBoolean(CObj(.GetAttribute("optimize"))) Then
                                                                Store.Optimize = Convert.ToBoolean(.GetAttribute("optimize"))
                                                            Else
                                                                Instruction.Error.Append(FullPath, "setting", "optimize")
                                                            End If
                                                        End If
                                                        If .HasAttribute("verify") Then
                                                            If Definition.IsBoolean(CObj(.GetAttribute("verify"))) Then
                                                                Store.Verify = Convert.ToBoolean(.GetAttribute("verify"))
                                                            Else
                                                                Instruction.Error.Append(FullPath, "setting", "verify")
                                                            End If
                                                        End If
                                                        If .HasAttribute("selectedOptimize") Then
                                                            ' selectedOptimize sets Store.OptimizerID.
                                                            Store.OptimizerID = .GetAttribute("selectedOptimize")
                                                        End If
                                                        If .HasAttribute("update") Then
                                                            If Definition.IsBoolean(CObj(.GetAttribute("update"))) Then
                                                                Store.Update = Convert.ToBoolean(.GetAttribute("update"))
                                                            Else
                                                                Instruction.Error.Append(FullPath, "setting", "update")
                                                            End If
                                                        End If
                                                        If .HasAttribute("view") Then
                                                            ' Only text containing CLASSIC or DEVELOPER is
                                                            ' accepted. Anything else is logged, and View is
                                                            ' left unchanged.
                                                            If .GetAttribute("view").ToUpper.Contains("CLASSIC") Then
                                                                Store.View = [Enum].ViewStyle.Classic
                                                            ' NONE is not among the accepted words here, so a
                                                            ' settings file cannot set the None view. The writer
                                                            ' leaves None out.
                                                            ElseIf .HasAttribute("view") AndAlso .GetAttribute("view").ToUpper.Contains("DEVELOPER") Then
                                                                Store.View = [Enum].ViewStyle.Developer
                                                            Else
                                                                Instruction.Error.Append(FullPath, "setting", "view")
                                                            End If
                                                        End If
                                                        If .HasAttribute("directory") Then
                                                            ' The directory text is stored as it is.
                                                            Store.Directory = .GetAttribute("directory")
                                                        End If
                                                    End With
                                                End If
                                            End With
                                        Else
                                            ' Logged as a missing "system" element against
                                            ' FullPath.
                                            Instruction.Error.Append(FullPath, "system")
                                        End If
                                End Select
                            End With
                        Else
                            ' Logged as a missing "paramesh" element. The document loaded, but
                            ' nothing is applied from it.
                            Instruction.Error.Append(FullPath, "paramesh")
                        End If
                    Else
                        ' Same warning code as the ASCII reader uses for a missing file.
                        [Call].Warning("00A06", "File: " & FullPath)
                    End If
                End With
            End Sub

            ''' <summary>
            ''' For the session and setting writes, which need no ids.
            ''' </summary>
            Private Overloads Shared Sub Write(ByVal CallType As CallType, ByVal FullPath As String)
                Write(CallType, FullPath, Nothing, Nothing)
            End Sub

            ''' <summary>
            ''' For the environment write, which needs only an environment id.
            ''' </summary>
            Private Overloads Shared Sub Write(ByVal CallType As CallType, ByVal FullPath As String, ByVal EnvironmentID As String)
                Write(CallType, FullPath, EnvironmentID, Nothing)
            End Sub

            ''' <summary>
            ''' Builds a new document and saves it over FullPath. Nothing is merged with the
            ''' existing file.
            ''' </summary>
            Private Overloads Shared Sub Write(ByVal CallType As CallType, ByVal FullPath As String, ByVal EnvironmentID As String, ByVal FileID As String)
                ' Replacing Document discards the one kept after a session read.
                Document = New XmlDocument

                ' FieldID serves as the file-definition key in the environment section.
                ' CounterParamID holds the id of the parameter written after each field.
                Dim FieldID, CounterParamID As String
                ' Loop variable for the session's file definitions.
                Dim File As Marvel.Definition.File
                ' Value is the field id in the fileMap and session sections. Attribute is the
                ' dictionary key in the settings section.
                Dim Attribute, Value As String

                With Document
                    ' The declaration says utf-8, to match the encoding Save uses for this
                    ' document.
                    .AppendChild(.CreateXmlDeclaration("1.0", "utf-8", Nothing))
                    ' The root element. Every section is appended under it.
                    .AppendChild(.CreateElement("paramesh"))
                    With .Item("paramesh")
                        ' Read accepts a file without asking only when the first three characters
                        ' of this version are "1.3". A value here that does not start that way
                        ' makes every later load prompt.
                        .SetAttribute("version", "1.3.1")
                        ' Only the requested section is built.
                        Select Case CallType
                            Case CallType.Environment
                                ' Without an environment id the document holds just the root, and
                                ' it is still saved.
                                If Not IsNothing(EnvironmentID) Then
                                    .AppendChild(Document.CreateElement("environment"))
                                    With .Item("environment")
                                        ' Every file definition of the environment is considered,
                                        ' keyed by its id.
                                        For Each FieldID In Store.EnvironmentList(EnvironmentID).FileList.Keys
                                            ' Only files whose source exists on disk are written.
                                            If System.IO.File.Exists(Store.EnvironmentList(EnvironmentID).FileList(FieldID).SourceFile) Then
                                                ' A fresh element for each file. Whether it is kept
                                                ' is decided after all its attributes are set.
                                                Element = Document.CreateElement("file")
                                                With Element
                                                    .SetAttribute("id", FieldID)
                                                    If Store.EnvironmentList(EnvironmentID).FileList(FieldID).SourceFile.Length > 0 Then
                                                        .SetAttribute("source", Store.EnvironmentList(EnvironmentID).FileList(FieldID).SourceFile)
                                                    End If
                                                    ' For a file with a DLL source, only id and source
                                                    ' are written. GetExtension returns ".dll" with the
                                                    ' dot, which Contains("DLL") matches after
                                                    ' upper-casing.
                                                    If System.IO.Path.GetExtension(Store.EnvironmentList(EnvironmentID).FileList(FieldID).SourceFile).ToUpper.Contains("DLL") = False Then
                                                        ' name is written only when it is not empty.
                                                        If Store.EnvironmentList(EnvironmentID).FileList(FieldID).FileName.Length > 0 Then
                                                            .SetAttribute("name", Store.EnvironmentList(EnvironmentID).FileList(FieldID).FileName)
                                                        End If
                                                        ' Attributes are written only when they differ from
                                                        ' format "XML", Read True, Strict False, Subroutine
                                                        ' "Read" and Write True. The reader leaves a
                                                        ' property unchanged when its attribute is absent. A
                                                        ' save and reload reproduces these values only while
                                                        ' the omitted values match the properties' starting
                                                        ' values.
                                                        If Store.EnvironmentList(EnvironmentID).FileList(FieldID).Format <> "XML" Then
                                                            .SetAttribute("format", Store.EnvironmentList(EnvironmentID).FileList(FieldID).Format)
                                                        End If
                                                        ' header is written only when it is not empty.
                                                        If Store.EnvironmentList(EnvironmentID).FileList(FieldID).Header.Length > 0 Then
                                                            .SetAttribute("header", Store.EnvironmentList(EnvironmentID).FileList(FieldID).Header)
                                                        End If
                                                        If Store.EnvironmentList(EnvironmentID).FileList(FieldID).Read = False Then
                                                            ' Boolean.ToString gives "True" or "False", which
                                                            ' Convert.ToBoolean reads back in any letter case.
                                                            .SetAttribute("read", Store.EnvironmentList(EnvironmentID).FileList(FieldID).Read.ToString)
                                                        End If
                                                        ' strict is written only when True.
                                                        If Store.EnvironmentList(EnvironmentID).FileList(FieldID).Strict = True Then
                                                            .SetAttribute("strict", Store.EnvironmentList(EnvironmentID).FileList(FieldID).Strict.ToString)
                                                        End If
                                                        ' subroutine is written only when it differs from
                                                        ' "Read".
                                                        If Store.EnvironmentList(EnvironmentID).FileList(FieldID).Subroutine <> "Read" Then
                                                            .SetAttribute("subroutine", Store.EnvironmentList(EnvironmentID).FileList(FieldID).Subroutine)
                                                        End If
                                                        If Store.EnvironmentList(EnvironmentID).FileList(FieldID).Write = False Then
                                                            .SetAttribute("write", Store.EnvironmentList(EnvironmentID).FileList(FieldID).Write.ToString)
                                                        End If
                                                    End If
                                                End With
                                                ' id is always set, so more than one attribute means
                                                ' the element carries at least one value the writer
                                                ' does not omit. Elements with only an id are
                                                ' dropped.
                                                If Element.Attributes.Count > 1 Then .AppendChild(Element)
                                            End If
                                        Next
                                    End With
                                End If
                                ' Leaves the Select on CallType, so the document is saved with
                                ' only the environment section.
                                Exit Select
                            Case CallType.File
                                ' Without a file id, only the root is saved.
                                If Not IsNothing(FileID) Then
                                    ' One fileMap element holds the fields and their parameters,
                                    ' interleaved.
                                    .AppendChild(Document.CreateElement("fileMap"))
                                    With .Item("fileMap")
                                        ' Only fields reached through Map are written, so a field
                                        ' with no line or column drops out of a saved fileMap.
                                        For Each Value In Store.EnvironmentList(EnvironmentID).FileList(FileID).Map.Values
                                            ' Map values that have no DeveloperList entry are
                                            ' skipped.
                                            If Store.EnvironmentList(EnvironmentID).DeveloperList.ContainsKey(Value) Then
                                                ' A fresh field element for each Map value.
                                                Element = Document.CreateElement("field")
                                                With Element
                                                    ' The Map value is the field id.
                                                    .SetAttribute("id", Value)
                                                    ' contextMenu is written only when AllowContextMenu
                                                    ' is False.
                                                    If CType(Store.EnvironmentList(EnvironmentID).DeveloperList(Value), Marvel.Definition.Field).AllowContextMenu = False Then
                                                        .SetAttribute("contextMenu", CType(Store.EnvironmentList(EnvironmentID).DeveloperList(Value), Marvel.Definition.Field).AllowContextMenu.ToString)
                                                    End If
                                                    ' controlType is written only when it is not
                                                    ' TextBox. ToString gives the member name, such as
                                                    ' "CheckBox", which the reader matches after
                                                    ' lower-casing.
                                                    If CType(Store.EnvironmentList(EnvironmentID).DeveloperList(Value), Marvel.Definition.Field).ControlType <> [Enum].Control.TextBox Then
                                                        .SetAttribute("controlType", CType(Store.EnvironmentList(EnvironmentID).DeveloperList(Value), Marvel.Definition.Field).ControlType.ToString)
                                                    End If
                                                    ' name carries Block.ID, which the reader puts back
                                                    ' into Block.ID.
                                                    If Store.EnvironmentList(EnvironmentID).DeveloperList(Value).Block.ID.Length > 0 Then
                                                        .SetAttribute("name", Store.EnvironmentList(EnvironmentID).DeveloperList(Value).Block.ID)
                                                    End If
                                                    If Store.EnvironmentList(EnvironmentID).DeveloperList(Value).Block.Header.Length > 0 Then
                                                        .SetAttribute("header", Store.EnvironmentList(EnvironmentID).DeveloperList(Value).Block.Header)
                                                    End If
                                                    ' seek is written only when True, and sorted only
                                                    ' when False.
                                                    If Store.EnvironmentList(EnvironmentID).DeveloperList(Value).Block.Seek = True Then
                                                        .SetAttribute("seek", Store.EnvironmentList(EnvironmentID).DeveloperList(Value).Block.Seek.ToString)
                                                    End If
                                                    If Store.EnvironmentList(EnvironmentID).DeveloperList(Value).Block.Sorted = False Then
                                                        .SetAttribute("sorted", Store.EnvironmentList(EnvironmentID).DeveloperList(Value).Block.Sorted.ToString)
                                                    End If
                                                    ' An UpperBound of -1 is not written. 0 is a real
                                                    ' bound and is written.
                                                    If Store.EnvironmentList(EnvironmentID).DeveloperList(Value).Block.UpperBound > -1 Then
                                                        .SetAttribute("upperBound", Store.EnvironmentList(EnvironmentID).DeveloperList(Value).Block.UpperBound.ToString)
                                                    End If
                                                    ' bound joins the list with ':', so "10" and "20"
                                                    ' give "10:20".
                                                    If CType(Store.EnvironmentList(EnvironmentID).DeveloperList(Value), Marvel.Definition.Field).Bound.Count > 0 Then
                                                        .SetAttribute("bound", String.Join(":", CType(Store.EnvironmentList(EnvironmentID).DeveloperList(Value), Marvel.Definition.Field).Bound.ToArray))
                                                    End If
                                                    ' column is written only when positive.
                                                    If Store.EnvironmentList(EnvironmentID).DeveloperList(Value).Column > 0 Then
                                                        .SetAttribute("column", Store.EnvironmentList(EnvironmentID).DeveloperList(Value).Column.ToString)
                                                    End If
                                                    ' block carries Counter.BlockID when it is not
                                                    ' empty.
                                                    If Store.EnvironmentList(EnvironmentID).DeveloperList(Value).Counter.BlockID.Length > 0 Then
                                                        .SetAttribute("block", Store.EnvironmentList(EnvironmentID).DeveloperList(Value).Counter.BlockID)
                                                    End If
                                                    ' developer is written only when True.
                                                    If Store.EnvironmentList(EnvironmentID).DeveloperList(Value).Developer Then
                                                        .SetAttribute("developer", Store.EnvironmentList(EnvironmentID).DeveloperList(Value).Developer.ToString)
                                                    End If
                                                    ' dynamicHelp is written only when False, and
                                                    ' dynamicHelpFormPosition only when it is not
                                                    ' Automatic.
                                                    If CType(Store.EnvironmentList(EnvironmentID).DeveloperList(Value), Marvel.Definition.Field).DynamicHelp = False Then
                                                        .SetAttribute("dynamicHelp", CType(Store.EnvironmentList(EnvironmentID).DeveloperList(Value), Marvel.Definition.Field).DynamicHelp.ToString)
                                                    End If
                                                    If CType(Store.EnvironmentList(EnvironmentID).DeveloperList(Value), Marvel.Definition.Field).DynamicHelpFormPosition <> [Enum].DynamicHelpFormPosition.Automatic Then
                                                        .SetAttribute("dynamicHelpFormPosition", CType(Store.EnvironmentList(EnvironmentID).DeveloperList(Value), Marvel.Definition.Field).DynamicHelpFormPosition.ToString)
                                                    End If
                                                    ' type holds the FieldType member name, which the
                                                    ' reader matches against BLOCK, COUNTER, FIELD and
                                                    ' FIXED by substring. A Fixed field also stores its
                                                    ' constant text in value when that text is not
                                                    ' empty.
                                                    If Store.EnvironmentList(EnvironmentID).DeveloperList(Value).FieldType <> [Enum].Field.Field Then
                                                        .SetAttribute("type", Store.EnvironmentList(EnvironmentID).DeveloperList(Value).FieldType.ToString)
                                                        If Store.EnvironmentList(EnvironmentID).DeveloperList(Value).FieldType = [Enum].Field.Fixed AndAlso CType(Store.EnvironmentList(EnvironmentID).DeveloperList(Value), Marvel.Definition.Field).Value.Length > 0 Then
                                                            .SetAttribute("value", CType(Store.EnvironmentList(EnvironmentID).DeveloperList(Value), Marvel.Definition.Field).Value)
                                                        End If
                                                    End If
                                                    ' A space LastChar is not written. The reader
                                                    ' accepts lastChar only when IsChar passes, and
                                                    ' Convert.ToChar on a string needs exactly one
                                                    ' character.
                                                    If Store.EnvironmentList(EnvironmentID).DeveloperList(Value).LastChar <> Convert.ToChar(" ") Then
                                                        ' The Char LastChar is passed where SetAttribute
                                                        ' expects a String, which gives a one-character
                                                        ' string.
                                                        .SetAttribute("lastChar", Store.EnvironmentList(EnvironmentID).DeveloperList(Value).LastChar)
                                                    End If
                                                    ' line is written only when positive.
                                                    If Store.EnvironmentList(EnvironmentID).DeveloperList(Value).Line > 0 Then
                                                        .SetAttribute("line", Store.EnvironmentList(EnvironmentID).DeveloperList(Value).Line.ToString)
                                                    End If
                                                    ' optimize is written only when True.
                                                    If CType(Store.EnvironmentList(EnvironmentID).DeveloperList(Value), Marvel.Definition.Field).Optimize = True Then
                                                        .SetAttribute("optimize", CType(Store.EnvironmentList(EnvironmentID).DeveloperList(Value), Marvel.Definition.Field).Optimize.ToString)
                                                    End If
                                                    ' paddingType is written only when it is not Right.
                                                    If CType(Store.EnvironmentList(EnvironmentID).DeveloperList(Value), Marvel.Definition.Field).Padding <> [Enum].Padding.Right Then
                                                        .SetAttribute("paddingType", CType(Store.EnvironmentList(EnvironmentID).DeveloperList(Value), Marvel.Definition.Field).Padding.ToString)
                                                    End If
                                                    ' A field without a ParameterID gets its parameter
                                                    ' data copied into ParameterList under its own id,
                                                    ' and that id becomes its ParameterID. This changes
                                                    ' the in-memory Store during a write. It also makes
                                                    ' the parameter element below carry the field's own
                                                    ' definition, which the next read copies back
                                                    ' through parameterId.
                                                    If CType(Store.EnvironmentList(EnvironmentID).DeveloperList(Value), Marvel.Definition.Parameter).ParameterID.Length = 0 Then
                                                        Store.EnvironmentList(EnvironmentID).ParameterList(Value).AllowNothing = CType(Store.EnvironmentList(EnvironmentID).DeveloperList(Value), Marvel.Definition.Parameter).AllowNothing
                                                        Store.EnvironmentList(EnvironmentID).ParameterList(Value).BoundName = CType(Store.EnvironmentList(EnvironmentID).DeveloperList(Value), Marvel.Definition.Parameter).BoundName
                                                        Store.EnvironmentList(EnvironmentID).ParameterList(Value).DefaultValue = CType(Store.EnvironmentList(EnvironmentID).DeveloperList(Value), Marvel.Definition.Parameter).DefaultValue
                                                        Store.EnvironmentList(EnvironmentID).ParameterList(Value).Description = CType(Store.EnvironmentList(EnvironmentID).DeveloperList(Value), Marvel.Definition.Parameter).Description
                                                        Store.EnvironmentList(EnvironmentID).ParameterList(Value).Name = CType(Store.EnvironmentList(EnvironmentID).DeveloperList(Value), Marvel.Definition.Parameter).Name
                                                        Store.EnvironmentList(EnvironmentID).ParameterList(Value).Format = CType(Store.EnvironmentList(EnvironmentID).DeveloperList(Value), Marvel.Definition.Parameter).Format
                                                        Store.EnvironmentList(EnvironmentID).ParameterList(Value).MaxLength = CType(Store.EnvironmentList(EnvironmentID).DeveloperList(Value), Marvel.Definition.Parameter).MaxLength
                                                        Store.EnvironmentList(EnvironmentID).ParameterList(Value).Range.List = CType(Store.EnvironmentList(EnvironmentID).DeveloperList(Value), Marvel.Definition.Parameter).Range.List
                                                        Store.EnvironmentList(EnvironmentID).ParameterList(Value).Range.Type = CType(Store.EnvironmentList(EnvironmentID).DeveloperList(Value), Marvel.Definition.Parameter).Range.Type
                                                        Store.EnvironmentList(EnvironmentID).ParameterList(Value).Units = CType(Store.EnvironmentList(EnvironmentID).DeveloperList(Value), Marvel.Definition.Parameter).Units
                                                        Store.EnvironmentList(EnvironmentID).ParameterList(Value).Type = CType(Store.EnvironmentList(EnvironmentID).DeveloperList(Value), Marvel.Definition.Parameter).Type
                                                        ' Setting ParameterID last makes the next test true,
                                                        ' so parameterId is written for this field.
                                                        CType(Store.EnvironmentList(EnvironmentID).DeveloperList(Value), Marvel.Definition.Parameter).ParameterID = Value
                                                    End If
                                                    If CType(Store.EnvironmentList(EnvironmentID).DeveloperList(Value), Marvel.Definition.Parameter).ParameterID.Length > 0 Then
                                                        .SetAttribute("parameterId", CType(Store.EnvironmentList(EnvironmentID).DeveloperList(Value), Marvel.Definition.Parameter).ParameterID)
                                                    End If
                                                    ' verify is written only when False.
                                                    If CType(Store.EnvironmentList(EnvironmentID).DeveloperList(Value), Marvel.Definition.Field).Verify = False Then
                                                        .SetAttribute("verify", CType(Store.EnvironmentList(EnvironmentID).DeveloperList(Value), Marvel.Definition.Field).Verify.ToString)
                                                    End If
                                                End With
                                                ' id is always set, so the field element is kept
                                                ' when any other attribute was written.
                                                If Element.Attributes.Count > 1 Then .AppendChild(Element)
                                                ' The parameter element follows its field inside the
                                                ' loop. A parameter shared by several fields is
                                                ' therefore written once per field, and on read each
                                                ' copy assigns the same values again.
                                                If Store.EnvironmentList(EnvironmentID).ParameterList.ContainsKey(CType(Store.EnvironmentList(EnvironmentID).DeveloperList(Value), Marvel.Definition.Parameter).ParameterID) Then
                                                    CounterParamID = CType(Store.EnvironmentList(EnvironmentID).DeveloperList(Value), Marvel.Definition.Parameter).ParameterID
                                                    ' The parameter element reuses the Shared Element
                                                    ' variable. The field element has already been
                                                    ' appended or dropped by this point.
                                                    Element = Document.CreateElement("parameter")
                                                    With Element
                                                        .SetAttribute("id", CounterParamID)
                                                        ' allowNothing is written only when True.
                                                        If Store.EnvironmentList(EnvironmentID).ParameterList(CounterParamID).AllowNothing = True Then
                                                            .SetAttribute("allowNothing", Store.EnvironmentList(EnvironmentID).ParameterList(CounterParamID).AllowNothing.ToString)
                                                        End If
                                                        If Store.EnvironmentList(EnvironmentID).ParameterList(CounterParamID).BoundName.Count > 0 Then
                                                            ' boundName joins with ':', so "a" and "b" give
                                                            ' "a:b".
                                                            .SetAttribute("boundName", String.Join(":", Store.EnvironmentList(EnvironmentID).ParameterList(CounterParamID).BoundName.ToArray))
                                                        End If
                                                        ' defaultValue, description, format, name and units
                                                        ' are written only when not empty.
                                                        If Store.EnvironmentList(EnvironmentID).ParameterList(CounterParamID).DefaultValue.Length > 0 Then
                                                            .SetAttribute("defaultValue", Store.EnvironmentList(EnvironmentID).ParameterList(CounterParamID).DefaultValue)
                                                        End If
                                                        If Store.EnvironmentList(EnvironmentID).ParameterList(CounterParamID).Description.Length > 0 Then
                                                            .SetAttribute("description", Store.EnvironmentList(EnvironmentID).ParameterList(CounterParamID).Description)
                                                        End If
                                                        If Store.EnvironmentList(EnvironmentID).ParameterList(CounterParamID).Format.Length > 0 Then
                                                            .SetAttribute("format", Store.EnvironmentList(EnvironmentID).ParameterList(CounterParamID).Format)
                                                        End If
                                                        If Store.EnvironmentList(EnvironmentID).ParameterList(CounterParamID).Name.Length > 0 Then
                                                            .SetAttribute("name", Store.EnvironmentList(EnvironmentID).ParameterList(CounterParamID).Name)
                                                        End If
                                                        ' A MaxLength of 32767 is not written, so Read
                                                        ' leaves MaxLength unchanged when the attribute is
                                                        ' missing.
                                                        If Store.EnvironmentList(EnvironmentID).ParameterList(CounterParamID).MaxLength <> 32767 Then
                                                            .SetAttribute("maxLength", Store.EnvironmentList(EnvironmentID).ParameterList(CounterParamID).MaxLength.ToString)
                                                        End If
                                                        If Store.EnvironmentList(EnvironmentID).ParameterList(CounterParamID).Range.List.Count > 0 Then
                                                            ' range joins with ':', so "0" and "100" give
                                                            ' "0:100".
                                                            .SetAttribute("range", String.Join(":", Store.EnvironmentList(EnvironmentID).ParameterList(CounterParamID).Range.List.ToArray))
                                                        End If
                                                        ' rangeSet is written only when it is not
                                                        ' NoRangeSet, as a member name such as "Discrete",
                                                        ' which the reader's DISCRETE test matches.
                                                        If Store.EnvironmentList(EnvironmentID).ParameterList(CounterParamID).Range.Type <> [Enum].Range.NoRangeSet Then
                                                            .SetAttribute("rangeSet", Store.EnvironmentList(EnvironmentID).ParameterList(CounterParamID).Range.Type.ToString)
                                                        End If
                                                        If Store.EnvironmentList(EnvironmentID).ParameterList(CounterParamID).Units.Length > 0 Then
                                                            .SetAttribute("units", Store.EnvironmentList(EnvironmentID).ParameterList(CounterParamID).Units)
                                                        End If
                                                        ' String is the type that is not written.
                                                        If Store.EnvironmentList(EnvironmentID).ParameterList(CounterParamID).Type <> [Enum].Type.[String] Then
                                                            ' Type.ToString gives names such as "Real" or
                                                            ' "Boolean", which the reader matches by substring.
                                                            .SetAttribute("type", Store.EnvironmentList(EnvironmentID).ParameterList(CounterParamID).Type.ToString)
                                                        End If
                                                    End With
                                                    ' A parameter that wrote only its id is dropped.
                                                    If Element.Attributes.Count > 1 Then .AppendChild(Element)
                                                End If
                                            End If
                                        Next
                                    End With
                                End If
                                ' Leaves the Select on CallType.
                                Exit Select
                            Case CallType.Session
                                ' Unlike the other cases, the session is written for the current
                                ' environment without an id argument.
                                .AppendChild(Document.CreateElement("environment"))
                                With .Item("environment")
                                    ' The environment element carries the current id, which the
                                    ' reader compares with EnvironmentList on load.
                                    .SetAttribute("id", Store.EnvironmentID)
                                    ' One file element for each file definition of the current
                                    ' environment.
                                    For Each File In Store.Environment.FileList.Values
                                        Element = Document.CreateElement("file")
                                        With Element
                                            ' The file id is written, though the reader uses it
                                            ' only as a presence check.
                                            .SetAttribute("id", File.ID)
                                            ' The Map values give the fields of this file, in Map
                                            ' order.
                                            For Each Value In File.Map.Values
                                                ' Only plain fields go into the session. Block,
                                                ' Counter and Fixed entries are not saved here.
                                                If Store.Environment.DeveloperList(Value).FieldType = [Enum].Field.Field Then
                                                    SubElement = Document.CreateElement("field")
                                                    With SubElement
                                                        .SetAttribute("id", CType(Store.Environment.DeveloperList(Value), Marvel.Definition.Field).ID)
                                                        ' defaultValue and value are always written, even
                                                        ' when empty. Reading back therefore sets them to
                                                        ' the empty string rather than leaving an older
                                                        ' value in place.
                                                        .SetAttribute("defaultValue", CType(Store.Environment.DeveloperList(Value), Marvel.Definition.Parameter).DefaultValue)
                                                        .SetAttribute("value", CType(Store.Environment.DeveloperList(Value), Marvel.Definition.Field).Value)
                                                        If CType(Store.Environment.DeveloperList(Value), Marvel.Definition.Field).BackupValue.Count > 0 Then
                                                            ' backupValue joins the list with ':' and is written
                                                            ' only when the list is not empty.
                                                            .SetAttribute("backupValue", String.Join(":", CType(Store.Environment.DeveloperList(Value), Marvel.Definition.Field).BackupValue.ToArray))
                                                        End If
                                                        ' DynamicHelpLock, Modified, ShowWarning and Verify
                                                        ' are written only when False, and Optimize only
                                                        ' when True. On read, an absent attribute leaves the
                                                        ' field's current value unchanged.
                                                        If CType(Store.Environment.DeveloperList(Value), Marvel.Definition.Field).DynamicHelpLock = False Then
                                                            .SetAttribute("dynamicHelpLock", CType(Store.Environment.DeveloperList(Value), Marvel.Definition.Field).DynamicHelpLock.ToString)
                                                        End If
                                                        If CType(Store.Environment.DeveloperList(Value), Marvel.Definition.Field).Modified = False Then
                                                            .SetAttribute("modified", CType(Store.Environment.DeveloperList(Value), Marvel.Definition.Field).Modified.ToString)
                                                        End If
                                                        If CType(Store.Environment.DeveloperList(Value), Marvel.Definition.Field).Optimize = True Then
                                                            .SetAttribute("optimize", CType(Store.Environment.DeveloperList(Value), Marvel.Definition.Field).Optimize.ToString)
                                                        End If
                                                        If CType(Store.Environment.DeveloperList(Value), Marvel.Definition.Field).ShowWarning = False Then
                                                            .SetAttribute("showWarning", CType(Store.Environment.DeveloperList(Value), Marvel.Definition.Field).ShowWarning.ToString)
                                                        End If
                                                        If CType(Store.Environment.DeveloperList(Value), Marvel.Definition.Field).Verify = False Then
                                                            .SetAttribute("verify", CType(Store.Environment.DeveloperList(Value), Marvel.Definition.Field).Verify.ToString)
                                                        End If
                                                    End With
                                                    ' id, defaultValue and value are always set, so the
                                                    ' count is at least three, and every plain field
                                                    ' that reaches this line is appended.
                                                    If SubElement.Attributes.Count > 1 Then .AppendChild(SubElement)
                                                End If
                                            Next
                                        End With
                                        ' A file element is kept only if at least one field was
                                        ' added to it.
                                        If Element.HasChildNodes Then
                                            ' A file with no plain field leaves no element.
                                            .AppendChild(Element)
                                        End If
                                    Next
                                End With
                                ' These calls run before Save at the end of Write, so anything
                                ' SaveSession puts into Document is saved with it.
                                With Store
                                    ' Same DLL-extension test as on load, made on the current
                                    ' environment's SourceFile.
                                    If System.IO.Path.GetExtension(.Environment.SourceFile).ToLower.Contains("dll") Then [Interface].[Call].Environment.SaveSession(Document)
                                    ' The optimizer hook runs only when the current optimizer's
                                    ' source file exists.
                                    If System.IO.File.Exists(.Optimizer.SourceFile) Then [Interface].[Call].Optimizer.SaveSession(Document)
                                End With
                                ' Leaves the Select on CallType, so Save follows.
                                Exit Select
                            Case CallType.Setting
                                ' The settings file holds one system element.
                                .AppendChild(Document.CreateElement("system"))
                                With .Item("system")
                                    ' The setting element collects the Store-wide options.
                                    Element = Document.CreateElement("setting")
                                    With Element
                                        ' admin is written only when it differs from the value
                                        ' compared here.
                                        If Store.Administrator <> "admin@mail.example" Then
                                            .SetAttribute("admin", Store.Administrator)
                                        End If
                                        If Store.DynamicHelp = False Then
                                            ' details holds Store.DynamicHelp and is written only
                                            ' when False.
                                            .SetAttribute("details", Store.DynamicHelp.ToString)
                                        End If
                                        If Store.EnvironmentID.Length > 0 Then
                                            ' environmentId is written only when not empty.
                                            .SetAttribute("environmentId", Store.EnvironmentID)
                                        End If
                                        If Store.History.Count > 0 Then
                                            ' history joins the list with '>', so "a" and "b" give
                                            ' "a>b".
                                            .SetAttribute("history", String.Join(">", Store.History.ToArray))
                                        End If
                                        If Store.Lock.Length > 0 Then
                                            ' lock is written only when not empty.
                                            .SetAttribute("lock", Store.Lock)
                                        End If
                                        If Store.LogScript = True Then
                                            ' logScript is written only when True, while optimize
                                            ' and verify below are written only when False.
                                            .SetAttribute("logScript", Store.LogScript.ToString)
                                        End If
                                        If Store.Optimize = False Then
                                            .SetAttribute("optimize", Store.Optimize.ToString)
                                        End If
                                        If Store.Verify = False Then
                                            .SetAttribute("verify", Store.Verify.ToString)
                                        End If
                                        If Store.OptimizerID.Length > 0 Then
                                            ' selectedOptimize is written only when not empty, and
                                            ' the reader puts it back into Store.OptimizerID.
                                            .SetAttribute("selectedOptimize", Store.OptimizerID)
                                        End If
                                        ' update is written only when False.
                                        If Store.Update = False Then .SetAttribute("update", Store.Update.ToString)
                                        ' Store.Name is written as version only when it differs
                                        ' from the value compared here.
                                        If Store.Name <> "Marvel 1.1" Then
                                            .SetAttribute("version", Store.Name)
                                        End If
                                        ' View None is not written. Classic and Developer are
                                        ' written as their member names, which the reader matches.
                                        If Store.View <> [Enum].ViewStyle.None Then
                                            .SetAttribute("view", Store.View.ToString)
                                        End If
                                        If Store.Directory.Length > 0 Then
                                            ' directory is written only when not empty.
                                            .SetAttribute("directory", Store.Directory)
                                        End If
                                    End With
                                    ' setting carries no id, so a single attribute is enough to
                                    ' keep the element.
                                    If Element.Attributes.Count > 0 Then .AppendChild(Element)
                                    ' One candidate message element for each MessageList key.
                                    For Each Attribute In Store.MessageList.Keys
                                        Element = Document.CreateElement("message")
                                        With Element
                                            .SetAttribute("id", Attribute)
                                            ' Only a non-empty preference is written, and the id
                                            ' alone does not keep the element.
                                            If Store.MessageList(Attribute).Preference.Length > 0 Then
                                                .SetAttribute("preference", Store.MessageList(Attribute).Preference)
                                            End If
                                        End With
                                        If Element.Attributes.Count > 1 Then .AppendChild(Element)
                                    Next
                                    ' One candidate optimizer element for each OptimizerList key.
                                    For Each Attribute In Store.OptimizerList.Keys
                                        ' Optimizers without a source file are not saved.
                                        If Store.OptimizerList(Attribute).SourceFile.Length > 0 Then
                                            Element = Document.CreateElement("optimizer")
                                            With Element
                                                .SetAttribute("id", Attribute)
                                                If Store.OptimizerList(Attribute).Name.Length > 0 Then
                                                    ' name is written only when not empty. source is set
                                                    ' for every optimizer built here.
                                                    .SetAttribute("name", Store.OptimizerList(Attribute).Name)
                                                End If
                                                .SetAttribute("source", Store.OptimizerList(Attribute).SourceFile)
                                            End With
                                        End If
                                        If Element.Attributes.Count > 1 Then .AppendChild(Element)
                                    Next
                                    ' One candidate environment element for each EnvironmentList
                                    ' key.
                                    For Each Attribute In Store.EnvironmentList.Keys
                                        ' Only environments whose source file exists on disk are
                                        ' saved. The others are left out of the settings file.
                                        If System.IO.File.Exists(Store.EnvironmentList(Attribute).SourceFile) Then
                                            Element = Document.CreateElement("environment")
                                            With Element
                                                .SetAttribute("id", Attribute)
                                                If Store.EnvironmentList(Attribute).SourceFile.Length > 0 Then
                                                    .SetAttribute("source", Store.EnvironmentList(Attribute).SourceFile)
                                                End If
                                                ' For an environment with a DLL source, only id and
                                                ' source are saved. The descriptive attributes are
                                                ' written only for other sources.
                                                If System.IO.Path.GetExtension(Store.EnvironmentList(Attribute).SourceFile).ToUpper.Contains("DLL") = False Then
                                                    If Store.EnvironmentList(Attribute).ParameterFile.Length > 0 Then
                                                        ' definition carries ParameterFile, which the reader
                                                        ' puts back into the same property.
                                                        .SetAttribute("definition", Store.EnvironmentList(Attribute).ParameterFile)
                                                    End If
                                                    If Store.EnvironmentList(Attribute).Name.Length > 0 Then
                                                        .SetAttribute("name", Store.EnvironmentList(Attribute).Name)
                                                    End If
                                                    If Store.EnvironmentList(Attribute).Executable.Length > 0 Then
                                                        .SetAttribute("executable", Store.EnvironmentList(Attribute).Executable)
                                                    End If
                                                    If Store.EnvironmentList(Attribute).HelpFile.Length > 0 Then
                                                        .SetAttribute("help", Store.EnvironmentList(Attribute).HelpFile)
                                                    End If
                                                    If Store.EnvironmentList(Attribute).PreferredOptimizer.Length > 0 Then
                                                        .SetAttribute("optimizer", Store.EnvironmentList(Attribute).PreferredOptimizer)
                                                    End If
                                                    If Store.EnvironmentList(Attribute).SampleDirectory.Length > 0 Then
                                                        .SetAttribute("sample", Store.EnvironmentList(Attribute).SampleDirectory)
                                                    End If
                                                    If Store.EnvironmentList(Attribute).SupportsDeveloper = True Then
                                                        ' supportsDeveloper is written only when True.
                                                        .SetAttribute("supportsDeveloper", Store.EnvironmentList(Attribute).SupportsDeveloper.ToString)
                                                    End If
                                                End If
                                            End With
                                            ' File.Exists returns False for an empty path, so a
                                            ' saved environment has a non-empty source. With id
                                            ' and source both set, every element built here is
                                            ' appended.
                                            If Element.Attributes.Count > 1 Then .AppendChild(Element)
                                        End If
                                    Next
                                End With
                                ' Leaves the Select on CallType.
                                Exit Select
                        End Select
                    End With
                    ' Save overwrites FullPath. An exception from Save is not caught in this
                    ' method.
                    .Save(FullPath)
                End With
            End Sub

            ''' <summary>
            ''' Reads the environment's own SourceFile into the Store entry with the same ID, or
            ''' writes that entry to FullPath.
            ''' </summary>
            Public Class Environment
                ''' <summary>
                ''' The passed object supplies only SourceFile and ID. The values read go into
                ''' Store.EnvironmentList under that ID.
                ''' </summary>
                Public Shared Sub Read(ByVal Environment As Marvel.Definition.Environment)
                    XML.Read(CallType.Environment, Environment.SourceFile, Environment.ID)
                End Sub

                ''' <summary>
                ''' FullPath is the target. The values come from Store.EnvironmentList under the
                ''' object's ID, not from the object's other properties.
                ''' </summary>
                Public Shared Sub Write(ByVal Environment As Marvel.Definition.Environment, ByVal FullPath As String)
                    XML.Write(CallType.Environment, FullPath, Environment.ID)
                End Sub
            End Class

            ''' <summary>
            ''' Reads the file definition's SourceFile into Store.EnvironmentList(Environment.ID),
            ''' or writes that definition to FullPath.
            ''' </summary>
            Public Class File
                ''' <summary>
                ''' The fileMap is loaded from the file definition's SourceFile. Parameters and
                ''' fields go into the lists of the environment with Environment.ID in Store.
                ''' </summary>
                Public Shared Sub Read(ByVal Environment As Marvel.Definition.Environment, ByVal File As Marvel.Definition.File)
                    XML.Read(CallType.File, File.SourceFile, Environment.ID, File.ID)
                End Sub

                ''' <summary>
                ''' Writes the fileMap for File.ID to FullPath. As described in Write, this can also
                ''' add entries to ParameterList.
                ''' </summary>
                Public Shared Sub Write(ByVal Environment As Marvel.Definition.Environment, ByVal File As Marvel.Definition.File, ByVal FullPath As String)
                    XML.Write(CallType.File, FullPath, Environment.ID, File.ID)
                End Sub
            End Class

            ''' <summary>
            ''' Reads and writes the fixed-column data file itself, using positions from File.Map
            ''' and values from Store.Environment. The state here is Shared and is reset at the
            ''' start of each call.
            ''' </summary>
            Public Class Field
                Private Shared FileArray As New List(Of String)

                ''' <summary>
                ''' File is ByRef, but only its Header and Map are read here.
                ''' </summary>
                Public Shared Sub Read(ByVal FullPath As String, ByRef File As Marvel.Definition.File)
                    ' FileArray is Shared and would otherwise still hold the previous call's
                    ' lines.
                    FileArray = New List(Of String)

                    ' A missing data file is logged with a code, and nothing changes.
                    If Not System.IO.File.Exists(FullPath) Then Call Instruction.Error.AppendCode("00A09", "File: " & FullPath) : Exit Sub

                    ' Unlike ASCII.Read, which stops on a read error, a failure here is logged,
                    ' and the method goes on with the lines read so far.
                    Try
                        Using Reader As StreamReader = New StreamReader(FullPath)
                            With Reader
                                ' Peek returns -1 at the end of the stream, so every line is read.
                                Do While .Peek > -1
                                    FileArray.Add(.ReadLine)
                                Loop
                                ' Closing before End Using does no harm.
                                .Close()
                            End With
                        End Using
                    Catch ex As Exception
                        Call Instruction.Error.AppendCode("00A18", "Path: " & FullPath)
                    End Try

                    ' The header is matched case-insensitively as a substring of the first line.
                    ' On a mismatch the user is asked, and declining leaves every value unchanged.
                    If File.Header.Length > 0 Then
                        ' With no lines the header test fails, so an empty file also prompts when
                        ' a header is set.
                        If Not (FileArray.Count > 0 AndAlso FileArray(0).ToUpper.Contains(File.Header.ToUpper)) AndAlso Not [Call].YesNo("00B01") Then
                            Exit Sub
                        End If
                    End If

                    ' Loop variable for the Map values.
                    Dim FieldID As String
                    Dim Entry As Marvel.Definition.Developer
                    ' Values go into the current environment's DeveloperList, not into one chosen
                    ' by File.
                    With Store.Environment
                        ' The Map values are the ids of this file's fields.
                        For Each FieldID In File.Map.Values
                            ' DeveloperList is indexed directly by each Map value.
                            Entry = .DeveloperList(FieldID)
                            ' Only plain fields with a MaxLength above zero are read. Block,
                            ' Counter and Fixed entries are skipped, and so are fields with a
                            ' MaxLength of zero.
                            If Entry.FieldType = [Enum].Field.Field AndAlso CType(Entry, Marvel.Definition.Parameter).MaxLength > 0 Then
                                ' Case order matters: the full-length read is tried before the
                                ' read that cuts off at the line end.
                                Select Case True
                                    ' Column is a 1-based character position and Line a 1-based
                                    ' physical line, with any header line counted. Example: for
                                    ' the line "ABCDEFGHIJ" with Column 4 and MaxLength 5, 3 + 5 =
                                    ' 8 <= 10, so Value becomes "DEFGH". The AndAlso keeps
                                    ' FileArray from being indexed past its last line.
                                    Case Entry.Line - 1 < FileArray.Count AndAlso Entry.Column - 1 + CType(Entry, Marvel.Definition.Parameter).MaxLength <= FileArray(Entry.Line - 1).Length
                                        CType(Entry, Marvel.Definition.Field).Value = FileArray(Entry.Line - 1).Substring(Entry.Column - 1, CType(Entry, Marvel.Definition.Parameter).MaxLength)
                                    ' On a short line the field is cut at the line end. Example:
                                    ' the same 10-character line with Column 8 and MaxLength 5
                                    ' would need 12 characters, so Value becomes the remaining
                                    ' "HIJ". Padding spaces stay in Value on both paths, because
                                    ' nothing is trimmed.
                                    Case Entry.Line - 1 < FileArray.Count AndAlso Entry.Column - 1 < FileArray(Entry.Line - 1).Length
                                        CType(Entry, Marvel.Definition.Field).Value = FileArray(Entry.Line - 1).Substring(Entry.Column - 1, FileArray(Entry.Line - 1).Length - Entry.Column + 1)
                                    ' If the line is past the end of the file or the column is
                                    ' past the end of the line, Value keeps its previous content
                                    ' and the line and column are logged.
                                    Case Else
                                        ' Logged with the line and column, not the field id.
                                        Instruction.Error.Append(FullPath, Entry.Line, Entry.Column)
                                End Select
                            End If
                        Next
                    End With
                End Sub

                ''' <summary>
                ''' The output is built from scratch and replaces the whole data file.
                ''' </summary>
                Public Shared Sub Write(ByVal FullPath As String, ByVal File As Marvel.Definition.File)
                    Dim Value As String
                    Dim Entry As Marvel.Definition.Developer
                    ' FileArray is Shared and is reset here, so lines from an earlier Read or
                    ' Write are not reused.
                    FileArray = New List(Of String)
                    ' The header, if there is one, becomes the first line of the output, so it is
                    ' line 1 here as it is in Read.
                    If File.Header.Length > 0 Then FileArray.Add(File.Header)
                    ' Each field is written at its place: Line is the 1-based line and Column the
                    ' 1-based character position, as in Read and in the Map keys "Line.Column". The
                    ' line is padded with spaces up to the field, and the field's text replaces
                    ' what stood there. Lines before it that hold no field stay empty. Example:
                    ' "RATE =" at 1.1 and "2.5" with MaxLength 6 at 1.8 give "RATE = 2.5   ".
                    For Each FieldID As String In File.Map.Values
                        ' The Map values give the fields to write.
                        With Store.Environment.DeveloperList
                            ' Only entries that exist and have Developer set add text.
                            If .ContainsKey(FieldID) AndAlso .Item(FieldID).Developer Then
                                Entry = .Item(FieldID)
                                ' Value holds the field's text before padding.
                                Value = CType(Entry, Marvel.Definition.Field).Value
                                ' Padding decides how the value is aligned within MaxLength.
                                Select Case CType(Entry, Marvel.Definition.Field).Padding
                                    Case [Enum].Padding.Left
                                        ' PadLeft right-aligns the value in MaxLength
                                        ' characters, so "12" with MaxLength 5 becomes "
                                        ' 12". A Value longer than MaxLength is written
                                        ' whole, because PadLeft and PadRight never truncate.
                                        Value = Value.PadLeft(CType(Entry, Marvel.Definition.Parameter).MaxLength)
                                    Case [Enum].Padding.Right
                                        ' PadRight left-aligns the value, so "12" with
                                        ' MaxLength 5 becomes "12   ". NotSet writes the
                                        ' value as it is.
                                        Value = Value.PadRight(CType(Entry, Marvel.Definition.Parameter).MaxLength)
                                End Select
                                Do While FileArray.Count < Entry.Line
                                    FileArray.Add(String.Empty)
                                Loop
                                ' Worked through with the example above: the line "RATE =" is
                                ' padded to 7 + 6 = 13 characters, Remove(7, 6) cuts the six
                                ' spaces at position 7, and Insert puts "2.5   " there, which
                                ' gives "RATE = 2.5   ". Text already at those positions is
                                ' overwritten, so a later field in Map can overlap an earlier one.
                                FileArray(Entry.Line - 1) = FileArray(Entry.Line - 1).PadRight(Entry.Column - 1 + Value.Length).Remove(Entry.Column - 1, Value.Length).Insert(Entry.Column - 1, Value)
                            End If
                        End With
                    Next

                    ' A write error is reported as a warning rather than passed to the caller.
                    Try
                        ' StreamWriter creates the file or overwrites it, writing UTF-8 by
                        ' default.
                        Using Writer As New StreamWriter(FullPath)
                            With Writer
                                For Each Value In FileArray
                                    ' One line per entry, each ending with the platform's line
                                    ' terminator.
                                    .WriteLine(Value)
                                Next
                                .Close()
                            End With
                        End Using
                    Catch ex As Exception
                        [Call].Warning("00A18", "Path: " & FullPath)
                    End Try
                End Sub
            End Class

            ''' <summary>
            ''' The whole session goes through the XML session section.
            ''' </summary>
            Public Class Session
                ''' <summary>
                ''' Loads the session into the current environment and passes the same document to
                ''' the environment and optimizer hooks.
                ''' </summary>
                Public Shared Sub Read(ByVal FullPath As String)
                    XML.Read(CallType.Session, FullPath)
                End Sub

                ''' <summary>
                ''' Saves the current environment's plain field values, and then whatever the hooks
                ''' add to the document.
                ''' </summary>
                Public Shared Sub Write(ByVal FullPath As String)
                    XML.Write(CallType.Session, FullPath)
                End Sub
            End Class

            ''' <summary>
            ''' The settings go through the XML system section.
            ''' </summary>
            Public Class Setting
                ''' <summary>
                ''' Loads settings, messages, optimizers and environments from the system section.
                ''' </summary>
                Public Shared Sub Read(ByVal FullPath As String)
                    XML.Read(CallType.Setting, FullPath)
                End Sub

                ''' <summary>
                ''' Saves them, leaving out values equal to the ones the writer compares against.
                ''' </summary>
                Public Shared Sub Write(ByVal FullPath As String)
                    XML.Write(CallType.Setting, FullPath)
                End Sub
            End Class

        End Class

    End Class

End Namespace
