''' <summary>
''' Runs the program on a made-up profile tree, with the user's profile folder pointed at
''' Users\(user name) inside it and LocalApplicationData at its AppData\Local.
''' </summary>
Public Class MainModuleTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own random folder under the temp path, because xUnit builds a new
    ''' instance of the class for every test, and Dispose removes that folder afterwards.
    ''' </summary>
    Private ReadOnly m_root As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Private Function SettingsFolder(ByVal profile As String) As String
        ' Mirrors where the program keeps a profile's settings, below that profile's
        ' AppData\Local.
        Return Path.Combine(m_root, "Users", profile, "AppData", "Local", "Airlink Express")
    End Function

    ' Writes a settings file with all thirteen columns, as the program installs it.
    Private Function WriteSettings(ByVal folder As String, ByVal frequency As String, ByVal wfgain As String) As String
        Directory.CreateDirectory(folder)
        Dim file As String = Path.Combine(folder, "mmvarisettings.xml")
        System.IO.File.WriteAllText(file, "<NewDataSet><settings><frequency>" + frequency + "</frequency><mode>RTTY</mode>" +
            "<afc>False</afc><sn>True</sn><spectrum>False</spectrum><power>50</power><filter>Wide</filter>" +
            "<wfgain>" + wfgain + "</wfgain><playbackspeed>3</playbackspeed><fftcolor>green</fftcolor>" +
            "<squelchlevel>30</squelchlevel><samplefrequency>8000</samplefrequency><txoffset>2</txoffset></settings></NewDataSet>")
        Return file
    End Function

    ''' <summary>
    ''' Works with both the plain files that WriteSettings makes and files rewritten with an inline
    ''' schema, and reads the first row of the first table.
    ''' </summary>
    Private Function ReadValue(ByVal file As String, ByVal column As String) As String
        Dim ds As New DataSet
        ds.ReadXml(file)
        Return ds.Tables(0).Rows(0)(column).ToString
    End Function

    ' Mono takes the user's profile folder from HOME when a process starts, so the program runs in
    ' a process of its own.
    Private Sub Migrate(ByVal namedProfile As String, Optional ByVal currentProfile As String = Nothing)
        ' With no current profile given, the home folder is named after Environment.UserName;
        ' passing one lets a test give it a different name.
        Dim home As String = Path.Combine(m_root, "Users", If(currentProfile, Environment.UserName))
        Dim local As String = Path.Combine(home, "AppData", "Local")
        Directory.CreateDirectory(local)
        ' The assembly path is quoted so a path with spaces stays one argument, and the named
        ' profile follows as the program's only argument.
        Dim start As New ProcessStartInfo("mono", """" + GetType(MainModule).Assembly.Location + """ " + namedProfile)
        start.UseShellExecute = False
        start.EnvironmentVariables("HOME") = home
        start.EnvironmentVariables("XDG_DATA_HOME") = local
        Dim run As Process = Process.Start(start)
        run.WaitForExit()
        ' A non-zero exit fails the test before any file is checked.
        Assert.Equal(0, run.ExitCode)
    End Sub

    <Fact>
    Public Sub OtherProfileIsBackedUpAndRewrittenWithItsSchema()
        Dim file As String = WriteSettings(SettingsFolder("bob"), "7040", "12")
        ' The original text is kept so the backup can be compared byte for byte.
        Dim original As String = System.IO.File.ReadAllText(file)

        Migrate("alice")

        Assert.Equal(original, System.IO.File.ReadAllText(Path.Combine(SettingsFolder("bob"), "Old", "mmvarisettings.xml")))
        ' The file is rewritten with an inline schema, while its values are kept.
        Assert.Contains("<xs:schema", System.IO.File.ReadAllText(file))
        Assert.Equal("7040", ReadValue(file, "frequency"))
    End Sub

    <Fact>
    Public Sub NamedProfileTakesTheValuesOfItsOldCopyWithoutNewBackup()
        Dim file As String = WriteSettings(SettingsFolder("alice"), "1500", "12")
        ' The named profile already has an Old copy, so its values replace those in the current
        ' file.
        Dim old As String = WriteSettings(Path.Combine(SettingsFolder("alice"), "Old"), "14070", "7")

        Migrate("alice")

        Assert.Equal("14070", ReadValue(file, "frequency"))
        Assert.Equal("7", ReadValue(file, "wfgain"))
        ' Had a new backup been made, Old would now hold 1500.
        Assert.Equal("14070", ReadValue(old, "frequency"))
    End Sub

    <Fact>
    Public Sub ProfileWithoutFilesIsSkippedAndUnreadableColumnFallsBackToDefault()
        Directory.CreateDirectory(SettingsFolder("carol"))
        Dim file As String = WriteSettings(SettingsFolder("alice"), "1500", "12")
        ' "loud" cannot be read as wfgain, so the program must use its default.
        WriteSettings(Path.Combine(SettingsFolder("alice"), "Old"), "14070", "loud")
        Dim other As String = WriteSettings(SettingsFolder("bob"), "7040", "12")

        Migrate("alice")

        ' A folder without a settings file gets nothing written into it, not even an Old folder.
        Assert.Empty(Directory.GetFiles(SettingsFolder("carol"), "*", SearchOption.AllDirectories))
        Assert.Equal("10", ReadValue(file, "wfgain"))
        ' Skipping carol does not stop bob from being migrated.
        Assert.Contains("<xs:schema", System.IO.File.ReadAllText(other))
    End Sub

    <Fact>
    Public Sub ProfilesAreFoundWhenTheUsersProfileFolderIsNotNamedAfterTheUser()
        WriteSettings(SettingsFolder("bob"), "7040", "12")

        ' The home folder's name is not the user name, yet bob's profile beside it must still be
        ' found.
        Migrate("alice", "dave.WORKGROUP")

        Assert.True(System.IO.File.Exists(Path.Combine(SettingsFolder("bob"), "Old", "mmvarisettings.xml")))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(m_root, True)
    End Sub
End Class
