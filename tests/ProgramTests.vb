' Each test starts the built ZalnoZo.exe as a user does, with its own program, game, registry and
' working folders, and drives its windows with xdotool: under Mono each control is an X window named
' by its text. Executable recorders stand at the readme's path and at the forum's address (see README).
Public Class ProgramTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own folder under the temp path, named with a fresh GUID, so
    ''' tests never share files; Dispose removes the whole tree.
    ''' </summary>
    ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "zalnozo-" & Guid.NewGuid().ToString("N"))
    ReadOnly ProgramFolder As String = Path.Combine(Root, "program")
    ReadOnly GameFolder As String = Path.Combine(Root, "game")
    ReadOnly RegistryFolder As String = Path.Combine(Root, "registry")
    ReadOnly WorkFolder As String = Path.Combine(Root, "work")
    ReadOnly OpenedLog As String = Path.Combine(Root, "opened")
    ReadOnly MapFolder As String = Path.Combine(GameFolder, "data/game/maps/Freegamemaps")
    Dim Program As Process

    Public Sub New()
        Directory.CreateDirectory(ProgramFolder)
        ' Copies every file next to the test assembly into the program folder, so a test can
        ' delete one of them without touching the others.
        For Each file In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory)
            IO.File.Copy(file, Path.Combine(ProgramFolder, Path.GetFileName(file)))
        Next
        Recorder(Path.Combine(ProgramFolder, "Liesmich_zenmetec.pdf"), "readme")
        ' Path.Combine keeps the single slash, so this makes a folder named "http:" inside
        ' WorkFolder holding the forum recorder; WorkFolder is the program's working directory
        ' (see Start).
        Recorder(Path.Combine(WorkFolder, "http:/www.kartenfreunde.example"), "forum")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Program is Nothing if Start was never called, and tests that end the program leave it
        ' already exited.
        If Program IsNot Nothing AndAlso Not Program.HasExited Then Program.Kill()
        Directory.Delete(Root, True)
    End Sub

    Shared Function Run(command As String, arguments As String) As String
        Using p = Process.Start(New ProcessStartInfo(command, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            ' Reading all output before WaitForExit keeps a full pipe buffer from blocking the
            ' child; Trim drops the trailing newline, so no output gives "".
            Dim output = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return output.Trim()
        End Using
    End Function

    Sub Recorder(file As String, word As String)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        ' The script appends its word and a newline on each run, so two opens give two lines,
        ' which Opened counts.
        IO.File.WriteAllText(file, "#!/bin/sh" & vbLf & "echo " & word & " >> " & OpenedLog & vbLf)
        Run("chmod", "+x " & file)
    End Sub

    Sub Start(Optional registered As Boolean = True)
        ' Without game-setup.sh the registry folder stays empty, which is how the "not found" test
        ' starts unregistered.
        If registered Then Run("bash", Path.Combine(ProgramFolder, "game-setup.sh") & " " & RegistryFolder & " " & GameFolder)
        Dim info As New ProcessStartInfo("mono", Path.Combine(ProgramFolder, "ZalnoZo.exe")) With {.UseShellExecute = False, .WorkingDirectory = WorkFolder}
        info.EnvironmentVariables("MONO_REGISTRY_PATH") = RegistryFolder
        ' MONO_IOMAP=all lets Mono resolve paths regardless of case and backslashes.
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        Program = Process.Start(info)
    End Sub

    ' The first window whose name matches the pattern, waited for up to 20 s; "" when none came.
    Shared Function WaitWindow(pattern As String) As String
        ' timeout caps xdotool's --sync wait, which would otherwise block forever; when nothing
        ' matches, Split of "" yields {""}, so the result is "".
        Return Run("timeout", "20 xdotool search --sync --onlyvisible --name """ & pattern & """").Split(CChar(vbLf))(0)
    End Function

    Shared Sub Click(pattern As String)
        Dim window = WaitWindow(pattern)
        Assert.NotEqual("", window)
        ' The point 10,7 is measured from the window's top left, inside even a small control.
        Run("xdotool", "mousemove --window " & window & " 10 7 click 1")
    End Sub

    Shared Sub Confirm(title As String)
        ' The dialog must appear before its OK button is clicked.
        Assert.NotEqual("", WaitWindow(title))
        Click("^OK$")
    End Sub

    Sub AssertEnded()
        Assert.True(Program.WaitForExit(20000), "the program did not end")
    End Sub

    ' What the recorders logged, once at least the given number of lines is there or 10 s have passed.
    Function Opened(Optional atLeast As Integer = 0) As String()
        ' 100 tries at 100 ms make the 10 s; with atLeast 0 the log is returned as soon as it
        ' exists.
        For i = 1 To 100
            If IO.File.Exists(OpenedLog) AndAlso IO.File.ReadAllLines(OpenedLog).Length >= atLeast Then Return IO.File.ReadAllLines(OpenedLog)
            Threading.Thread.Sleep(100)
        Next
        ' An empty array also when the log exists but never reaches atLeast lines.
        Return {}
    End Function

    ' Start
    <Fact>
    Sub StartShowsTheGameFolderWhenTheGameAndTheMapFilesAreThere()
        Start()
        Assert.NotEqual("", WaitWindow("Mapinstaller"))
        Assert.NotEqual("", WaitWindow("^" & GameFolder & "$"))
    End Sub

    <Fact>
    Sub StartWithoutInstallDirSaysTheGameIsNotFoundAndEnds()
        Start(registered:=False)
        Confirm("^Spiel nicht gefunden$")
        AssertEnded()
    End Sub

    <Fact>
    Sub StartWithoutTheReadmeSaysFilesAreMissingAndEndsWithoutCopying()
        ' With the readme gone, "ZalnoZo" is the expected dialog title.
        IO.File.Delete(Path.Combine(ProgramFolder, "Liesmich_zenmetec.pdf"))
        Start()
        Confirm("^ZalnoZo$")
        AssertEnded()
        Assert.False(Directory.Exists(MapFolder))
    End Sub

    ' Installieren
    <Fact>
    Sub InstallReplacesBothMapFilesOpensTheReadmeOnceAndEnds()
        Directory.CreateDirectory(MapFolder)
        For Each name In {"MP_Bella_Italia.s2m", "MP_Bella_Italia.bmp"}
            ' Content that differs from the shipped maps, so the byte check below proves they were
            ' replaced.
            IO.File.WriteAllText(Path.Combine(MapFolder, name), "earlier install")
        Next
        Start()
        Click("^Installieren$")
        Confirm("^Erfolgreich Installiert$")
        AssertEnded()
        For Each name In {"MP_Bella_Italia.s2m", "MP_Bella_Italia.bmp"}
            Assert.Equal(IO.File.ReadAllBytes(Path.Combine(ProgramFolder, name)), IO.File.ReadAllBytes(Path.Combine(MapFolder, name)))
        Next
        ' Exactly one line: the readme opened once and the forum never.
        Assert.Equal({"readme"}, Opened())
    End Sub

    <Fact>
    Sub InstallThatCannotCopySaysSoAndKeepsRunning()
        ' A folder in place of the map file makes the copy fail.
        Directory.CreateDirectory(Path.Combine(MapFolder, "MP_Bella_Italia.s2m"))
        Start()
        Click("^Installieren$")
        Confirm("^Installation fehlgeschlagen$")
        Assert.False(Program.HasExited)
    End Sub

    ' Beschreibung
    <Fact>
    Sub DescriptionOpensTheReadmeAndALaterInstallDoesNotOpenItAgain()
        Start()
        Click("^Beschreibung$")
        ' Opened(1) waits for the first line, since the click returns before the script runs.
        Assert.Equal({"readme"}, Opened(1))
        Click("^Installieren$")
        Confirm("^Erfolgreich Installiert$")
        AssertEnded()
        Assert.Equal({"readme"}, Opened())
    End Sub

    ' lblWWW
    <Fact>
    Sub ForumLinkOpensTheForumAddress()
        Start()
        Click("^www.kartenfreunde.example$")
        Assert.Equal({"forum"}, Opened(1))
    End Sub

    ' Abbrechen
    <Fact>
    Sub AbortEndsWithoutCopying()
        Start()
        Click("^Abbrechen$")
        AssertEnded()
        ' No map folder means nothing was copied.
        Assert.False(Directory.Exists(MapFolder))
    End Sub
End Class
