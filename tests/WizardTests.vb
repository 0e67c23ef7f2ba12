' The pages share the option values and Application.OpenForms: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the wizard pages in this process through their controls. The tests share the module's
''' values, real files under the temp folder and a real registry key under the current user.
''' </summary>
Public Class WizardTests
    Implements IDisposable

    ''' <summary>
    ''' The install records the installed flag and the game folder under this key, and the install
    ''' tests read both values back.
    ''' </summary>
    Private Const Key As String = "HKEY_CURRENT_USER\SOFTWARE\QuasaTor_DoD"

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this clears the five shared values before
    ''' every test and no choice carries over from a previous test.
    ''' </summary>
    Public Sub New()
        path = Nothing
        bg_option = Nothing
        color_option = Nothing
        proc_option = Nothing
        succes_option = Nothing
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The forms are copied to a list first, because closing a page removes it from OpenForms
        ' while the loop is running.
        For Each page As Form In Application.OpenForms.Cast(Of Form)().ToList()
            page.Close()
        Next
    End Sub

    <Fact>
    Public Sub SummaryShowsTheTextOfEachCode()
        bg_option = "vnt15"
        color_option = "blanc"
        proc_option = "intelX2"
        succes_option = "1"
        Dim summary As New _5_install()
        summary.Show()
        Assert.Equal({"VendeTTa 1.5", "Blanc", "Intel Dual Core - Core 2 Duo", "Personnalisés"}, SummaryTexts(summary))
    End Sub

    <Fact>
    Public Sub SummaryLeavesZeroForUnknownCodes()
        ' None of these codes has a text on the summary, so all four labels keep "0".
        bg_option = "vnt2"
        color_option = "vert"
        proc_option = "arm"
        succes_option = "2"
        Dim summary As New _5_install()
        summary.Show()
        Assert.Equal({"0", "0", "0", "0"}, SummaryTexts(summary))
    End Sub

    <Fact>
    Public Sub InstallBacksUpAndWritesEachFileThenRecordsTheFolder()
        path = NewGameFolder()
        ' These five files exist before the install and are replaced, so each must turn up under
        ' _quasator_backup with its old text. valve.rc is also written beforehand, but it is
        ' rewritten rather than backed up.
        Dim replaced() As String = {"cfg\bind.cfg", "cfg\fps.cfg", "materials\VGUI\crosshairs\Fade Rifle.vtf", "resource\ClientScheme.res", "resource\dod_english.txt"}
        For Each name As String In replaced.Concat({"cfg\valve.rc"})
            WriteOld(name)
        Next
        bg_option = "dodit"
        color_option = "orange"
        proc_option = "amdX2"
        succes_option = "1"

        Install()

        Dim chosen As New Dictionary(Of String, String) From {
            {"materials\console\background01.vtf", "dodit1"}, {"materials\console\background01_widescreen.vtf", "doditw"},
            {"cfg\fps.cfg", "amdX2"}, {"resource\ClientScheme.res", "orange_ClientScheme"},
            {"resource\UI\HudPlayerStatusHealth.res", "orange_HudPlayerStatusHealth"},
            {"resource\dod_french.txt", "perso_french"}, {"resource\dod_english.txt", "perso_english"}}
        Dim installed = GameFiles().Where(Function(name) Not name.StartsWith("_quasator_backup\")).ToList()
        ' 64 files are written whatever the codes are, plus the 7 chosen files and valve.rc: 64 +
        ' 7 + 1 = 72.
        Assert.Equal(64 + chosen.Count + 1, installed.Count)
        For Each name As String In installed.Where(Function(file) file <> "cfg\valve.rc")
            ' A crosshair's .vtf comes from the resource named after it with a 1 added.
            Dim resource As String = IO.Path.GetFileNameWithoutExtension(name).Replace(" ", "_") &
                If(name.StartsWith("materials\VGUI\crosshairs\") AndAlso name.EndsWith(".vtf"), "1", "")
            ' A chosen file's text names the resource picked by its code, not the file's own name.
            If chosen.ContainsKey(name) Then resource = chosen(name)
            ' "Fade Rifle.vtf" under the crosshairs folder must read "// placeholder:
            ' Fade_Rifle1", and "cfg\bind.cfg" must read "// placeholder: bind". Case is ignored.
            Assert.Equal("// placeholder: " & resource, Read(name), ignoreCase:=True)
        Next
        For Each name As String In replaced
            Assert.Equal("old " & name, Read("_quasator_backup\" & name))
        Next

        Dim valve() As String = IO.File.ReadAllLines(IO.Path.Combine(path, "cfg", "valve.rc"))
        Assert.DoesNotContain("old cfg\valve.rc", valve)
        ' Only the first two and the last four lines are fixed. The lines between them are not
        ' checked.
        Assert.Equal({"// load the base configuration", "//exec default.cfg"}, valve.Take(2))
        Assert.Equal({"con_enable ""1""", "exec fps.cfg", "exec bind.cfg", "exec userconfig.cfg"}, valve.Skip(valve.Length - 4))
        Assert.Equal("1", Registry.GetValue(Key, "QuasaTor_DoD_HuD_Installed", Nothing))
        Assert.Equal(path, Registry.GetValue(Key, "DoD_Install_Path", Nothing))
        Assert.Single(Application.OpenForms.OfType(Of _6_end)())
    End Sub

    <Fact>
    Public Sub AFailedInstallStaysOnItsPage()
        ' A file named cfg stands where the first folder is to be created.
        path = NewGameFolder()
        ' WriteOld creates a plain file named cfg. The timer is armed before Install because the
        ' failure raises a message box that would otherwise wait for its OK.
        WriteOld("cfg")
        CloseMessageBoxSoon()

        Dim page As _5_install = Install()

        ' The failed install keeps this page alive and never opens the end page.
        Assert.False(page.IsDisposed)
        Assert.Empty(Application.OpenForms.OfType(Of _6_end)())
    End Sub

    <Fact>
    Public Sub InstallSkipsUnknownCodesAndWritesTheBaseTextsForZero()
        path = NewGameFolder()
        ' bg_option and color_option stay Nothing from the constructor. The unknown processor code
        ' writes no fps.cfg, and the code "0" writes the base language texts.
        proc_option = "arm"
        succes_option = "0"

        Install()

        Dim files = GameFiles()
        Assert.DoesNotContain("cfg\fps.cfg", files)
        Assert.DoesNotContain("materials\console\background01.vtf", files)
        Assert.DoesNotContain("resource\ClientScheme.res", files)
        Assert.Equal("// placeholder: base_french", Read("resource\dod_french.txt"))
        Assert.Equal("// placeholder: base_english", Read("resource\dod_english.txt"))
        Assert.Equal(path, Registry.GetValue(Key, "DoD_Install_Path", Nothing))
    End Sub

    <Fact>
    Public Sub BackFromTheSummaryOpensThePathPage()
        Dim summary As New _5_install()
        summary.Show()
        summary.Button4.PerformClick()
        Assert.Single(Application.OpenForms.OfType(Of _4_path)())
        Assert.True(summary.IsDisposed)
    End Sub

    <Fact>
    Public Sub ChoicesAndFolderReachTheSummary()
        Dim game As String = NewGameFolder()
        Dim options As New _3_options()
        options.Show()
        ' These four buttons are checked here, and their Tags give the codes that the summary must
        ' turn into texts.
        options.RadioButton3.Checked = True
        options.RadioButton9.Checked = True
        options.RadioButton14.Checked = True
        options.RadioButton17.Checked = True
        options.Button1.PerformClick()
        Assert.True(options.IsDisposed)

        Dim folder As _4_path = Application.OpenForms.OfType(Of _4_path)().Single()
        ' The trailing backslash checks that it is trimmed before the folder is stored.
        folder.TextBox1.Text = game & "\"
        folder.Button1.PerformClick()

        Assert.Equal(game, path)
        Dim summary As _5_install = Application.OpenForms.OfType(Of _5_install)().Single()
        Assert.Equal({"VendeTTa.Begins", "Rouge", "AMD Simple Coeur antérieur au 64Bits", "Par Défaut"}, SummaryTexts(summary))
    End Sub

    <Fact>
    Public Sub AnEmptyOrMissingFolderKeepsThePathPageOpen()
        ' "/before" need not exist. It is only shown in the box, and it must survive both rejected
        ' entries.
        path = "/before"
        Dim folder As New _4_path()
        folder.Show()
        Assert.Equal("/before", folder.TextBox1.Text)
        ' An empty entry and a folder named by a new GUID that was never created.
        For Each typed As String In {"", IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())}
            folder.TextBox1.Text = typed
            ' The timer is armed again before each click, because each rejection raises its own
            ' message box.
            CloseMessageBoxSoon()
            folder.Button1.PerformClick()
            Assert.Equal("/before", path)
            Assert.False(folder.IsDisposed)
            Assert.Empty(Application.OpenForms.OfType(Of _5_install)())
        Next
    End Sub

    <Fact>
    Public Sub BackFromThePathPageShowsTheStoredChoices()
        ' The path page's Back button reopens _3_options, whose Load checks the button that
        ' matches each stored code.
        bg_option = "classic"
        color_option = "blanc"
        proc_option = "intelP4"
        succes_option = "1"
        Dim folder As New _4_path()
        folder.Show()
        folder.Button4.PerformClick()
        Assert.True(folder.IsDisposed)

        Dim options As _3_options = Application.OpenForms.OfType(Of _3_options)().Single()
        Assert.True(options.RadioButton2.Checked)
        Assert.True(options.RadioButton10.Checked)
        Assert.True(options.RadioButton12.Checked)
        Assert.True(options.RadioButton16.Checked)
    End Sub

    Private Shared Function SummaryTexts(ByVal page As _5_install) As String()
        Return {page.Label11.Text, page.Label10.Text, page.Label9.Text, page.Label8.Text}
    End Function

    Private Shared Function NewGameFolder() As String
        Return IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())).FullName
    End Function

    ' Paths under the game folder, with the backslashes that _5_install writes them with.
    Private Shared Function GameFiles() As List(Of String)
        ' Substring drops the game folder and its separator, and "/" becomes "\" so the names
        ' compare with the backslash forms used in the tests.
        Return IO.Directory.GetFiles(path, "*", IO.SearchOption.AllDirectories).Select(Function(file) file.Substring(path.Length + 1).Replace("/", "\")).ToList()
    End Function

    Private Shared Function Read(ByVal name As String) As String
        ' Trim drops any trailing newline, so only the written text itself is compared.
        Return IO.File.ReadAllText(IO.Path.Combine(path, name.Replace("\", "/"))).Trim()
    End Function

    Private Shared Sub WriteOld(ByVal name As String)
        Dim file As String = IO.Path.Combine(path, name.Replace("\", "/"))
        ' Creates every missing parent folder, so nested names such as
        ' "materials\VGUI\crosshairs\..." can be written.
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(file))
        IO.File.WriteAllText(file, "old " & name)
    End Sub

    ' Presses Installer and waits until the worker has finished and its completion has run.
    Private Shared Function Install() As _5_install
        Dim page As New _5_install()
        page.Show()
        page.Button1.PerformClick()
        Dim watch = Diagnostics.Stopwatch.StartNew()
        ' DoEvents lets the worker's completion run on this thread. After 60 seconds the page is
        ' returned whether or not the worker has finished.
        Do While page.BackgroundWorker1.IsBusy AndAlso watch.Elapsed.TotalSeconds < 60
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return page
    End Function

    ' MsgBox waits for its OK: a timer on the same thread closes the box once it is open.
    Private Shared Sub CloseMessageBoxSoon()
        ' A Windows Forms timer ticks on the UI thread. Each tick closes every modal form, and the
        ' timer is disposed once one has been closed, so it keeps ticking until a box appears.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(page) page.Modal).ToList()
                                       box.Close()
                                       timer.Dispose()
                                   Next
                               End Sub
        timer.Start()
    End Sub

End Class
