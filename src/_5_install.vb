Imports Microsoft.Win32
Imports System.IO

''' <summary>
''' Last page of the wizard. It shows a summary of the options picked on earlier pages. On Installer
''' it writes the pack into the game folder held in path, and copies every file it replaces under
''' path\_quasator_backup first. This class only reads path, bg_option, color_option, proc_option and
''' succes_option; it never sets them.
''' </summary>
Public Class _5_install

    ''' <summary>
    ''' End stops the whole application at once instead of closing only this form.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        End
    End Sub

    ''' <summary>
    ''' RunWorkerAsync returns straight away, so the files are copied on a thread-pool thread while
    ''' this form shows Label2. RunWorkerCompleted shows _6_end once the worker has finished.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The button is disabled before the worker starts. A second RunWorkerAsync call while the
        ' worker is busy throws InvalidOperationException.
        Button1.Enabled = False
        ' Label2 is the only sign of progress while DoWork runs, because DoWork never reports
        ' progress and cannot touch controls. It is hidden again only on the failure path in
        ' RunWorkerCompleted. On success the whole form closes, and the label goes with it.
        Label2.Visible = True
        ' No argument is passed, so DoWork reads path and the four option fields itself on the
        ' worker thread. The values it uses are the ones the fields hold when DoWork reaches each
        ' test, not a copy taken at this click.
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after DoWork. A step that threw leaves its exception in e.Error: the
    ''' user sees it and stays on this page instead of reaching _6_end.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' Error is tested first and Result is never read, because reading e.Result on a failed run
        ' rethrows the stored exception. When DoWork throws, every file before the failing step
        ' has already been backed up and written, and every file after it keeps its old content.
        If e.Error IsNot Nothing Then
            ' With Label2 hidden and Button1 enabled, the page looks as it did before the click.
            ' Pressing Button1 again starts DoWork from the first CreateDirectory call, since
            ' nothing records how far the failed run got.
            Label2.Visible = False
            Button1.Enabled = True
            ' MsgBox runs here on the UI thread, so it blocks this page until it is dismissed.
            ' Only e.Error.Message is shown, after a French prefix. For example, if a file in the
            ' game folder is read-only, File.Copy or FileStream throws
            ' UnauthorizedAccessException, and its message ends up in this box.
            MsgBox("L'installation a échoué : " + e.Error.Message, MsgBoxStyle.Critical)
        Else
            ' _6_end is referred to by its class name, which in Visual Basic means the form's
            ' default instance. Showing it before closing this page keeps one wizard window on
            ' screen at every moment.
            _6_end.Show()
            ' RunWorkerCompleted only fires after DoWork has returned or thrown, so closing the
            ' form here cannot interrupt a file write in progress.
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Handles the link on its own. It reads and changes none of the fields or controls the install
    ''' uses, so clicking it before, during or after an install leaves the install unaffected.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Process.Start with an http address opens it in the default browser. The address does not
        ' have to match the text shown in LinkLabel1.
        System.Diagnostics.Process.Start("http://www.team-site.example")
    End Sub

    ''' <summary>
    ''' Goes back to the path page. This form is closed, so coming back to it creates a new default
    ''' instance, and Load builds the summary again from the current option values.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' _4_path is also the default instance reached by class name, so if that page was closed
        ' earlier, naming it here gives a new instance. The option fields are not declared in this
        ' form, so closing it does not reset them, and the values set on earlier pages are still
        ' there when the user returns.
        _4_path.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Turns the option codes into readable summary text. The codes must match exactly the strings
    ''' DoWork tests. An unknown code leaves its label at the designer text "0", and DoWork then
    ''' skips that group of files too, so the summary shows which groups will be installed.
    ''' </summary>
    Private Sub _5_install_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Traitement du background choisi
        If bg_option = "dodit" Then
            ' Label11 only shows a display name, while DoWork branches on bg_option itself. The
            ' wording on the right of each assignment can therefore change without changing which
            ' files are installed.
            Label11.Text = "DoD It"
        ElseIf bg_option = "classic" Then
            Label11.Text = "Classic"
        ElseIf bg_option = "vnt0" Then
            Label11.Text = "VendeTTa.Begins"
        ElseIf bg_option = "vnt1" Then
            Label11.Text = "VendeTTa 1.0"
        ElseIf bg_option = "vnt15" Then
            Label11.Text = "VendeTTa 1.5"
        End If

        'Traitement de la couleur choisie
        If color_option = "orange" Then
            ' Label10 holds the colour. A code with an extra space or any other spelling falls
            ' through every branch and leaves Label10 unchanged, just as it makes DoWork skip both
            ' colour files.
            Label10.Text = "Orange"
        ElseIf color_option = "noir" Then
            Label10.Text = "Noir"
        ElseIf color_option = "bleu" Then
            Label10.Text = "Bleu"
        ElseIf color_option = "rouge" Then
            Label10.Text = "Rouge"
        ElseIf color_option = "blanc" Then
            Label10.Text = "Blanc"
        End If

        'Traitement processeur choisi
        If proc_option = "intel" Then
            ' Label9 gets a long description of the processor choice. DoWork uses the same code to
            ' pick the one resource it writes to cfg\fps.cfg.
            Label9.Text = "Intel Simple Coeur antérieur au P4"
        ElseIf proc_option = "intelP4" Then
            Label9.Text = "Intel Simple Coeur Pentium 4"
        ElseIf proc_option = "intelX2" Then
            Label9.Text = "Intel Dual Core - Core 2 Duo"
        ElseIf proc_option = "amd" Then
            Label9.Text = "AMD Simple Coeur antérieur au 64Bits"
        ElseIf proc_option = "amdX2" Then
            Label9.Text = "AMD 64Bits X2"
        End If

        'Traitement localisation succes
        If succes_option = "1" Then
            ' Tested against the same strings "1" and "0" as in DoWork. A comparison with True
            ' and False would throw InvalidCastException for any other value, an unset one too.
            Label8.Text = "Personnalisés"
        ElseIf succes_option = "0" Then
            ' Each of the four chains stands alone, so an unknown code in one group leaves only
            ' that label unchanged while the other three are still filled. DoWork treats the
            ' option groups the same way, writing or skipping each group on its own.
            Label8.Text = "Par Défaut"
        End If


    End Sub

    ''' <summary>
    ''' Runs on a worker thread, so it only reads fields and writes files and registry values; it
    ''' never touches controls. Steps run strictly in order. If any step throws, the steps after it
    ''' never run and the registry is not written. BackgroundWorker keeps the exception in the
    ''' completion event args, which RunWorkerCompleted shows. Every path is built as path
    ''' plus a literal that starts with a backslash, so path is expected without a trailing one:
    ''' path = "D:\game\dod" gives "D:\game\dod\cfg\bind.cfg".
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        'gère les foldeer de series
        IO.Directory.CreateDirectory(path + "\cfg")
        ' CreateDirectory also creates missing parent folders and does nothing for a folder that
        ' already exists, so running the installer again on the same folder changes nothing here.
        ' These calls must come before any FileStream opens, because opening a file in a missing
        ' folder throws DirectoryNotFoundException.
        IO.Directory.CreateDirectory(path + "\materials")
        ' materials\console is where the background pair chosen by bg_option is written later in
        ' this method. The folder is created on every run, even when bg_option matches no code and
        ' nothing is written into it.
        IO.Directory.CreateDirectory(path + "\materials\console")
        IO.Directory.CreateDirectory(path + "\materials\sprites")
        ' sprites\hud gets three textures and sprites\player_icons gets two, all written on every
        ' run. materials and materials\sprites receive no files of their own and exist only as
        ' parents of these folders.
        IO.Directory.CreateDirectory(path + "\materials\sprites\hud")
        IO.Directory.CreateDirectory(path + "\materials\sprites\player_icons")
        ' VGUI gets six flag and map textures, and VGUI\crosshairs gets twelve .vmt and .vtf
        ' pairs. None of these files depends on an option.
        IO.Directory.CreateDirectory(path + "\materials\VGUI")
        IO.Directory.CreateDirectory(path + "\materials\VGUI\crosshairs")
        ' resource gets four files on every run. It also gets ClientScheme.res when color_option
        ' matches a code, and the two language files when succes_option is "1" or "0". resource\UI
        ' gets sixteen files on every run, plus the health panel chosen by colour.
        IO.Directory.CreateDirectory(path + "\resource")
        IO.Directory.CreateDirectory(path + "\resource\UI")
        ' scripts gets one file, hudLayout.res. screenshots gets the executable that DoWork writes
        ' before anything else.
        IO.Directory.CreateDirectory(path + "\scripts")
        IO.Directory.CreateDirectory(path + "\screenshots")

        ' The backup tree mirrors the game tree folder for folder, so every File.Copy below has an
        ' existing target folder. A file added to the install in a new folder needs that folder
        ' created in both lists.
        IO.Directory.CreateDirectory(path + "\_quasator_backup\cfg")
        ' The backup root needs no line of its own, because the cfg call above already created it
        ' as a parent. The root lies inside path, so the backup of a game folder always sits
        ' inside that same folder.
        IO.Directory.CreateDirectory(path + "\_quasator_backup\materials")
        IO.Directory.CreateDirectory(path + "\_quasator_backup\materials\console")
        IO.Directory.CreateDirectory(path + "\_quasator_backup\materials\sprites")
        IO.Directory.CreateDirectory(path + "\_quasator_backup\materials\sprites\hud")
        IO.Directory.CreateDirectory(path + "\_quasator_backup\materials\sprites\player_icons")
        IO.Directory.CreateDirectory(path + "\_quasator_backup\materials\VGUI")
        IO.Directory.CreateDirectory(path + "\_quasator_backup\materials\VGUI\crosshairs")
        IO.Directory.CreateDirectory(path + "\_quasator_backup\resource")
        IO.Directory.CreateDirectory(path + "\_quasator_backup\resource\UI")
        IO.Directory.CreateDirectory(path + "\_quasator_backup\scripts")
        ' A backup folder is made whether or not there is an original file to copy into it. An
        ' empty folder under the backup root therefore only means that nothing was there to save.
        IO.Directory.CreateDirectory(path + "\_quasator_backup\screenshots")

        ' This is the pattern used for every file below. The Exists check is needed because
        ' File.Copy throws FileNotFoundException when the source is absent, as on a first install.
        ' Overwrite is True, so a second run replaces the earlier backup with the file the first
        ' run installed.
        If IO.File.Exists(path + "\screenshots\ConvertShots.exe") = True Then
            ' The original is copied, not moved, so it stays in place until FileMode.Create
            ' truncates it. If the copy throws, for example because an earlier backup file is
            ' read-only, the method stops before the original is touched.
            IO.File.Copy(path + "\screenshots\ConvertShots.exe", path + "\_quasator_backup\screenshots\ConvertShots.exe", True)
        End If
        ' FileMode.Create empties an existing file or makes a new one. That is why the backup copy
        ' has to happen before this line and never after. The whole resource byte array is written
        ' in one call.
        Dim CONVERTSHOTS As New FileStream(path + "\screenshots\ConvertShots.exe", FileMode. _
                                        Create)
        ' Write takes the array, a start offset of 0 and a count equal to its Length, so the file
        ' ends up byte for byte equal to the resource. A resource of length 0 would give an empty
        ' file, not an error.
        CONVERTSHOTS.Write(My.Resources.ConvertShots, 0, My.Resources.ConvertShots.Length)
        ' Close flushes whatever the FileStream still buffers and releases the handle. Every
        ' stream in this method is closed before the next one opens, so the installer never holds
        ' more than one file open at a time.
        CONVERTSHOTS.Close()

        'CFG FOLDER
        If IO.File.Exists(path + "\cfg\bind.cfg") = True Then
            IO.File.Copy(path + "\cfg\bind.cfg", path + "\_quasator_backup\cfg\bind.cfg", True)
        End If
        ' bind.cfg is written on every run whatever options were chosen. valve.rc below executes
        ' it by name.
        Dim bind As New FileStream(path + "\cfg\bind.cfg", FileMode. _
                                        Create)
        ' The local stream bind and the resource My.Resources.bind share a name. They never clash,
        ' because the resource is always reached through My.Resources. Every stream below is named
        ' after its resource in the same way, up to letter case.
        bind.Write(My.Resources.bind, 0, My.Resources.bind.Length)
        bind.Close()

        ' config.cfg and the five files after it are written with no option test, like bind.cfg.
        ' Each run therefore puts the pack's versions back in place, and any change the player
        ' made to them since the previous run survives only in the backup folder.
        If IO.File.Exists(path + "\cfg\config.cfg") = True Then
            IO.File.Copy(path + "\cfg\config.cfg", path + "\_quasator_backup\cfg\config.cfg", True)
        End If
        Dim config As New FileStream(path + "\cfg\config.cfg", FileMode. _
                                        Create)
        config.Write(My.Resources.config, 0, My.Resources.config.Length)
        config.Close()

        ' nickffa.cfg and nickwar.cfg are written, but nothing in this method runs them. The rc
        ' file built below executes only fps.cfg, bind.cfg and userconfig.cfg.
        If IO.File.Exists(path + "\cfg\nickffa.cfg") = True Then
            IO.File.Copy(path + "\cfg\nickffa.cfg", path + "\_quasator_backup\cfg\nickffa.cfg", True)
        End If
        Dim nickffa As New FileStream(path + "\cfg\nickffa.cfg", FileMode. _
                                        Create)
        nickffa.Write(My.Resources.nickffa, 0, My.Resources.nickffa.Length)
        nickffa.Close()

        If IO.File.Exists(path + "\cfg\nickwar.cfg") = True Then
            IO.File.Copy(path + "\cfg\nickwar.cfg", path + "\_quasator_backup\cfg\nickwar.cfg", True)
        End If
        Dim nickwar As New FileStream(path + "\cfg\nickwar.cfg", FileMode. _
                                        Create)
        nickwar.Write(My.Resources.nickwar, 0, My.Resources.nickwar.Length)
        nickwar.Close()

        ' The .scr files are written the same way as the .cfg files: raw resource bytes with no
        ' text encoding applied. The rc file below is different, because it goes through an ASCII
        ' StreamWriter.
        If IO.File.Exists(path + "\cfg\settings.scr") = True Then
            IO.File.Copy(path + "\cfg\settings.scr", path + "\_quasator_backup\cfg\settings.scr", True)
        End If
        Dim settings As New FileStream(path + "\cfg\settings.scr", FileMode. _
                                        Create)
        settings.Write(My.Resources.settings, 0, My.Resources.settings.Length)
        settings.Close()

        If IO.File.Exists(path + "\cfg\user.scr") = True Then
            IO.File.Copy(path + "\cfg\user.scr", path + "\_quasator_backup\cfg\user.scr", True)
        End If
        Dim user As New FileStream(path + "\cfg\user.scr", FileMode. _
                                        Create)
        user.Write(My.Resources.user, 0, My.Resources.user.Length)
        user.Close()

        ' userconfig.cfg is named in the last exec line written to the rc file, after the lines
        ' for fps.cfg and bind.cfg.
        If IO.File.Exists(path + "\cfg\userconfig.cfg") = True Then
            IO.File.Copy(path + "\cfg\userconfig.cfg", path + "\_quasator_backup\cfg\userconfig.cfg", True)
        End If
        Dim userconfig As New FileStream(path + "\cfg\userconfig.cfg", FileMode. _
                                        Create)
        userconfig.Write(My.Resources.userconfig, 0, My.Resources.userconfig.Length)
        userconfig.Close()

        'materials\sprites\hud folder

        If IO.File.Exists(path + "\materials\sprites\hud\Defended.vtf") = True Then
            IO.File.Copy(path + "\materials\sprites\hud\Defended.vtf", path + "\_quasator_backup\materials\sprites\hud\Defended.vtf", True)
        End If
        Dim Defended As New FileStream(path + "\materials\sprites\hud\Defended.vtf", FileMode. _
                                        Create)
        Defended.Write(My.Resources.Defended, 0, My.Resources.Defended.Length)
        Defended.Close()

        If IO.File.Exists(path + "\materials\sprites\hud\FlagCaptured.vtf") = True Then
            IO.File.Copy(path + "\materials\sprites\hud\FlagCaptured.vtf", path + "\_quasator_backup\materials\sprites\hud\FlagCaptured.vtf", True)
        End If
        Dim FlagCaptured As New FileStream(path + "\materials\sprites\hud\FlagCaptured.vtf", FileMode. _
                                        Create)
        FlagCaptured.Write(My.Resources.FlagCaptured, 0, My.Resources.FlagCaptured.Length)
        FlagCaptured.Close()

        If IO.File.Exists(path + "\materials\sprites\hud\Shield_DeathMessages.vtf") = True Then
            IO.File.Copy(path + "\materials\sprites\hud\Shield_DeathMessages.vtf", path + "\_quasator_backup\materials\sprites\hud\Shield_DeathMessages.vtf", True)
        End If
        Dim Shield_DeathMessages As New FileStream(path + "\materials\sprites\hud\Shield_DeathMessages.vtf", FileMode. _
                                        Create)
        Shield_DeathMessages.Write(My.Resources.Shield_DeathMessages, 0, My.Resources.Shield_DeathMessages.Length)
        Shield_DeathMessages.Close()

        'player_icons def icons inside

        If IO.File.Exists(path + "\materials\sprites\player_icons\american.vtf") = True Then
            IO.File.Copy(path + "\materials\sprites\player_icons\american.vtf", path + "\_quasator_backup\materials\sprites\player_icons\american.vtf", True)
        End If
        Dim american As New FileStream(path + "\materials\sprites\player_icons\american.vtf", FileMode. _
                                        Create)
        american.Write(My.Resources.american, 0, My.Resources.american.Length)
        american.Close()

        If IO.File.Exists(path + "\materials\sprites\player_icons\german.vtf") = True Then
            IO.File.Copy(path + "\materials\sprites\player_icons\german.vtf", path + "\_quasator_backup\materials\sprites\player_icons\german.vtf", True)
        End If
        Dim german As New FileStream(path + "\materials\sprites\player_icons\german.vtf", FileMode. _
                                        Create)
        german.Write(My.Resources.german, 0, My.Resources.german.Length)
        german.Close()

        'materials\VGUI folder

        If IO.File.Exists(path + "\materials\VGUI\flag_allies.vtf") = True Then
            IO.File.Copy(path + "\materials\VGUI\flag_allies.vtf", path + "\_quasator_backup\materials\VGUI\flag_allies.vtf", True)
        End If
        Dim flag_allies As New FileStream(path + "\materials\VGUI\flag_allies.vtf", FileMode. _
                                        Create)
        flag_allies.Write(My.Resources.flag_allies, 0, My.Resources.flag_allies.Length)
        flag_allies.Close()

        If IO.File.Exists(path + "\materials\VGUI\flag_axis.vtf") = True Then
            IO.File.Copy(path + "\materials\VGUI\flag_axis.vtf", path + "\_quasator_backup\materials\VGUI\flag_axis.vtf", True)
        End If
        Dim flag_axis As New FileStream(path + "\materials\VGUI\flag_axis.vtf", FileMode. _
                                        Create)
        flag_axis.Write(My.Resources.flag_axis, 0, My.Resources.flag_axis.Length)
        flag_axis.Close()

        If IO.File.Exists(path + "\materials\VGUI\flag_neutral.vtf") = True Then
            IO.File.Copy(path + "\materials\VGUI\flag_neutral.vtf", path + "\_quasator_backup\materials\VGUI\flag_neutral.vtf", True)
        End If
        Dim flag_neutral As New FileStream(path + "\materials\VGUI\flag_neutral.vtf", FileMode. _
                                        Create)
        flag_neutral.Write(My.Resources.flag_neutral, 0, My.Resources.flag_neutral.Length)
        flag_neutral.Close()

        If IO.File.Exists(path + "\materials\VGUI\Flag_USArmy.vtf") = True Then
            IO.File.Copy(path + "\materials\VGUI\Flag_USArmy.vtf", path + "\_quasator_backup\materials\VGUI\Flag_USArmy.vtf", True)
        End If
        Dim Flag_USArmy As New FileStream(path + "\materials\VGUI\Flag_USArmy.vtf", FileMode. _
                                        Create)
        Flag_USArmy.Write(My.Resources.Flag_USArmy, 0, My.Resources.Flag_USArmy.Length)
        Flag_USArmy.Close()

        If IO.File.Exists(path + "\materials\VGUI\Flag_Wermacht.vtf") = True Then
            IO.File.Copy(path + "\materials\VGUI\Flag_Wermacht.vtf", path + "\_quasator_backup\materials\VGUI\Flag_Wermacht.vtf", True)
        End If
        Dim Flag_Wermacht As New FileStream(path + "\materials\VGUI\Flag_Wermacht.vtf", FileMode. _
                                        Create)
        Flag_Wermacht.Write(My.Resources.Flag_Wermacht, 0, My.Resources.Flag_Wermacht.Length)
        Flag_Wermacht.Close()

        If IO.File.Exists(path + "\materials\VGUI\map_USArmy.vtf") = True Then
            IO.File.Copy(path + "\materials\VGUI\map_USArmy.vtf", path + "\_quasator_backup\materials\VGUI\map_USArmy.vtf", True)
        End If
        Dim map_USArmy As New FileStream(path + "\materials\VGUI\map_USArmy.vtf", FileMode. _
                                        Create)
        map_USArmy.Write(My.Resources.map_USArmy, 0, My.Resources.map_USArmy.Length)
        map_USArmy.Close()

        'materials\VGUI\crosshairs folder

        If IO.File.Exists(path + "\materials\VGUI\crosshairs\Complex.vmt") = True Then
            IO.File.Copy(path + "\materials\VGUI\crosshairs\Complex.vmt", path + "\_quasator_backup\materials\VGUI\crosshairs\Complex.vmt", True)
        End If
        ' Each crosshair is a .vmt and .vtf pair. The resource with no suffix goes into the .vmt
        ' and the one ending in 1 goes into the .vtf: Complex becomes Complex.vmt and Complex1
        ' becomes Complex.vtf. Swapping the two puts one file's content under the other's name.
        Dim Complex As New FileStream(path + "\materials\VGUI\crosshairs\Complex.vmt", FileMode. _
                                        Create)
        Complex.Write(My.Resources.Complex, 0, My.Resources.Complex.Length)
        Complex.Close()

        ' Each half of a pair has its own test, copy and write. Either half can therefore be
        ' present in the game folder without the other before the install, and each half is backed
        ' up only if it was there.
        If IO.File.Exists(path + "\materials\VGUI\crosshairs\Complex.vtf") = True Then
            IO.File.Copy(path + "\materials\VGUI\crosshairs\Complex.vtf", path + "\_quasator_backup\materials\VGUI\crosshairs\Complex.vtf", True)
        End If
        Dim Complex1 As New FileStream(path + "\materials\VGUI\crosshairs\Complex.vtf", FileMode. _
                                        Create)
        Complex1.Write(My.Resources.Complex1, 0, My.Resources.Complex1.Length)
        Complex1.Close()

        If IO.File.Exists(path + "\materials\VGUI\crosshairs\crosshair_seven.vmt") = True Then
            IO.File.Copy(path + "\materials\VGUI\crosshairs\crosshair_seven.vmt", path + "\_quasator_backup\materials\VGUI\crosshairs\crosshair_seven.vmt", True)
        End If
        Dim crosshair_seven As New FileStream(path + "\materials\VGUI\crosshairs\crosshair_seven.vmt", FileMode. _
                                        Create)
        crosshair_seven.Write(My.Resources.crosshair_seven, 0, My.Resources.crosshair_seven.Length)
        crosshair_seven.Close()
        If IO.File.Exists(path + "\materials\VGUI\crosshairs\crosshair_seven.vtf") = True Then
            IO.File.Copy(path + "\materials\VGUI\crosshairs\crosshair_seven.vtf", path + "\_quasator_backup\materials\VGUI\crosshairs\crosshair_seven.vtf", True)
        End If
        Dim crosshair_seven1 As New FileStream(path + "\materials\VGUI\crosshairs\crosshair_seven.vtf", FileMode. _
                                        Create)
        crosshair_seven1.Write(My.Resources.crosshair_seven1, 0, My.Resources.crosshair_seven1.Length)
        crosshair_seven1.Close()

        If IO.File.Exists(path + "\materials\VGUI\crosshairs\Dot.vmt") = True Then
            IO.File.Copy(path + "\materials\VGUI\crosshairs\Dot.vmt", path + "\_quasator_backup\materials\VGUI\crosshairs\Dot.vmt", True)
        End If
        Dim Dot As New FileStream(path + "\materials\VGUI\crosshairs\Dot.vmt", FileMode. _
                                        Create)
        Dot.Write(My.Resources.Dot, 0, My.Resources.Dot.Length)
        Dot.Close()
        If IO.File.Exists(path + "\materials\VGUI\crosshairs\Dot.vtf") = True Then
            IO.File.Copy(path + "\materials\VGUI\crosshairs\Dot.vtf", path + "\_quasator_backup\materials\VGUI\crosshairs\Dot.vtf", True)
        End If
        Dim Dot1 As New FileStream(path + "\materials\VGUI\crosshairs\Dot.vtf", FileMode. _
                                        Create)
        Dot1.Write(My.Resources.Dot1, 0, My.Resources.Dot1.Length)
        Dot1.Close()

        If IO.File.Exists(path + "\materials\VGUI\crosshairs\Fade Rifle.vmt") = True Then
            IO.File.Copy(path + "\materials\VGUI\crosshairs\Fade Rifle.vmt", path + "\_quasator_backup\materials\VGUI\crosshairs\Fade Rifle.vmt", True)
        End If
        ' A file name with a space is stored under a resource name with an underscore: Fade_Rifle
        ' becomes "Fade Rifle.vmt" and Fade_Rifle1 becomes "Fade Rifle.vtf".
        Dim Fade_Rifle As New FileStream(path + "\materials\VGUI\crosshairs\Fade Rifle.vmt", FileMode. _
                                        Create)
        Fade_Rifle.Write(My.Resources.Fade_Rifle, 0, My.Resources.Fade_Rifle.Length)
        Fade_Rifle.Close()
        If IO.File.Exists(path + "\materials\VGUI\crosshairs\Fade Rifle.vtf") = True Then
            IO.File.Copy(path + "\materials\VGUI\crosshairs\Fade Rifle.vtf", path + "\_quasator_backup\materials\VGUI\crosshairs\Fade Rifle.vtf", True)
        End If
        Dim Fade_Rifle1 As New FileStream(path + "\materials\VGUI\crosshairs\Fade Rifle.vtf", FileMode. _
                                        Create)
        Fade_Rifle1.Write(My.Resources.Fade_Rifle1, 0, My.Resources.Fade_Rifle1.Length)
        Fade_Rifle1.Close()

        If IO.File.Exists(path + "\materials\VGUI\crosshairs\Fade SMG.vmt") = True Then
            IO.File.Copy(path + "\materials\VGUI\crosshairs\Fade SMG.vmt", path + "\_quasator_backup\materials\VGUI\crosshairs\Fade SMG.vmt", True)
        End If
        Dim Fade_SMG As New FileStream(path + "\materials\VGUI\crosshairs\Fade SMG.vmt", FileMode. _
                                        Create)
        Fade_SMG.Write(My.Resources.Fade_SMG, 0, My.Resources.Fade_SMG.Length)
        Fade_SMG.Close()
        If IO.File.Exists(path + "\materials\VGUI\crosshairs\Fade SMG.vtf") = True Then
            IO.File.Copy(path + "\materials\VGUI\crosshairs\Fade SMG.vtf", path + "\_quasator_backup\materials\VGUI\crosshairs\Fade SMG.vtf", True)
        End If
        Dim Fade_SMG1 As New FileStream(path + "\materials\VGUI\crosshairs\Fade SMG.vtf", FileMode. _
                                        Create)
        Fade_SMG1.Write(My.Resources.Fade_SMG1, 0, My.Resources.Fade_SMG1.Length)
        Fade_SMG1.Close()

        If IO.File.Exists(path + "\materials\VGUI\crosshairs\Light X.vmt") = True Then
            IO.File.Copy(path + "\materials\VGUI\crosshairs\Light X.vmt", path + "\_quasator_backup\materials\VGUI\crosshairs\Light X.vmt", True)
        End If
        Dim Light_X As New FileStream(path + "\materials\VGUI\crosshairs\Light X.vmt", FileMode. _
                                        Create)
        Light_X.Write(My.Resources.Light_X, 0, My.Resources.Light_X.Length)
        Light_X.Close()
        If IO.File.Exists(path + "\materials\VGUI\crosshairs\Light X.vtf") = True Then
            IO.File.Copy(path + "\materials\VGUI\crosshairs\Light X.vtf", path + "\_quasator_backup\materials\VGUI\crosshairs\Light X.vtf", True)
        End If
        Dim Light_X1 As New FileStream(path + "\materials\VGUI\crosshairs\Light X.vtf", FileMode. _
                                        Create)
        Light_X1.Write(My.Resources.Light_X1, 0, My.Resources.Light_X1.Length)
        Light_X1.Close()

        If IO.File.Exists(path + "\materials\VGUI\crosshairs\MG42.vmt") = True Then
            IO.File.Copy(path + "\materials\VGUI\crosshairs\MG42.vmt", path + "\_quasator_backup\materials\VGUI\crosshairs\MG42.vmt", True)
        End If
        Dim MG42 As New FileStream(path + "\materials\VGUI\crosshairs\MG42.vmt", FileMode. _
                                        Create)
        MG42.Write(My.Resources.MG42, 0, My.Resources.MG42.Length)
        MG42.Close()
        If IO.File.Exists(path + "\materials\VGUI\crosshairs\MG42.vtf") = True Then
            IO.File.Copy(path + "\materials\VGUI\crosshairs\MG42.vtf", path + "\_quasator_backup\materials\VGUI\crosshairs\MG42.vtf", True)
        End If
        ' MG421 is MG42 with the .vtf suffix 1 added. It is not a separate crosshair.
        Dim MG421 As New FileStream(path + "\materials\VGUI\crosshairs\MG42.vtf", FileMode. _
                                        Create)
        MG421.Write(My.Resources.MG421, 0, My.Resources.MG421.Length)
        MG421.Close()

        If IO.File.Exists(path + "\materials\VGUI\crosshairs\plus_seven.vmt") = True Then
            IO.File.Copy(path + "\materials\VGUI\crosshairs\plus_seven.vmt", path + "\_quasator_backup\materials\VGUI\crosshairs\plus_seven.vmt", True)
        End If
        Dim plus_seven As New FileStream(path + "\materials\VGUI\crosshairs\plus_seven.vmt", FileMode. _
                                        Create)
        plus_seven.Write(My.Resources.plus_seven, 0, My.Resources.plus_seven.Length)
        plus_seven.Close()
        If IO.File.Exists(path + "\materials\VGUI\crosshairs\plus_seven.vtf") = True Then
            IO.File.Copy(path + "\materials\VGUI\crosshairs\plus_seven.vtf", path + "\_quasator_backup\materials\VGUI\crosshairs\plus_seven.vtf", True)
        End If
        Dim plus_seven1 As New FileStream(path + "\materials\VGUI\crosshairs\plus_seven.vtf", FileMode. _
                                        Create)
        plus_seven1.Write(My.Resources.plus_seven1, 0, My.Resources.plus_seven1.Length)
        plus_seven1.Close()

        If IO.File.Exists(path + "\materials\VGUI\crosshairs\spec_seven.vmt") = True Then
            IO.File.Copy(path + "\materials\VGUI\crosshairs\spec_seven.vmt", path + "\_quasator_backup\materials\VGUI\crosshairs\spec_seven.vmt", True)
        End If
        Dim spec_seven As New FileStream(path + "\materials\VGUI\crosshairs\spec_seven.vmt", FileMode. _
                                        Create)
        spec_seven.Write(My.Resources.spec_seven, 0, My.Resources.spec_seven.Length)
        spec_seven.Close()
        If IO.File.Exists(path + "\materials\VGUI\crosshairs\spec_seven.vtf") = True Then
            IO.File.Copy(path + "\materials\VGUI\crosshairs\spec_seven.vtf", path + "\_quasator_backup\materials\VGUI\crosshairs\spec_seven.vtf", True)
        End If
        Dim spec_seven1 As New FileStream(path + "\materials\VGUI\crosshairs\spec_seven.vtf", FileMode. _
                                        Create)
        spec_seven1.Write(My.Resources.spec_seven1, 0, My.Resources.spec_seven1.Length)
        spec_seven1.Close()

        If IO.File.Exists(path + "\materials\VGUI\crosshairs\Stubbie.vmt") = True Then
            IO.File.Copy(path + "\materials\VGUI\crosshairs\Stubbie.vmt", path + "\_quasator_backup\materials\VGUI\crosshairs\Stubbie.vmt", True)
        End If
        Dim Stubbie As New FileStream(path + "\materials\VGUI\crosshairs\Stubbie.vmt", FileMode. _
                                        Create)
        Stubbie.Write(My.Resources.Stubbie, 0, My.Resources.Stubbie.Length)
        Stubbie.Close()
        If IO.File.Exists(path + "\materials\VGUI\crosshairs\Stubbie.vtf") = True Then
            IO.File.Copy(path + "\materials\VGUI\crosshairs\Stubbie.vtf", path + "\_quasator_backup\materials\VGUI\crosshairs\Stubbie.vtf", True)
        End If
        Dim Stubbie1 As New FileStream(path + "\materials\VGUI\crosshairs\Stubbie.vtf", FileMode. _
                                        Create)
        Stubbie1.Write(My.Resources.Stubbie1, 0, My.Resources.Stubbie1.Length)
        Stubbie1.Close()

        If IO.File.Exists(path + "\materials\VGUI\crosshairs\Wide Cross.vmt") = True Then
            IO.File.Copy(path + "\materials\VGUI\crosshairs\Wide Cross.vmt", path + "\_quasator_backup\materials\VGUI\crosshairs\Wide Cross.vmt", True)
        End If
        Dim Wide_Cross As New FileStream(path + "\materials\VGUI\crosshairs\Wide Cross.vmt", FileMode. _
                                        Create)
        Wide_Cross.Write(My.Resources.Wide_Cross, 0, My.Resources.Wide_Cross.Length)
        Wide_Cross.Close()
        If IO.File.Exists(path + "\materials\VGUI\crosshairs\Wide Cross.vtf") = True Then
            IO.File.Copy(path + "\materials\VGUI\crosshairs\Wide Cross.vtf", path + "\_quasator_backup\materials\VGUI\crosshairs\Wide Cross.vtf", True)
        End If
        Dim Wide_Cross1 As New FileStream(path + "\materials\VGUI\crosshairs\Wide Cross.vtf", FileMode. _
                                        Create)
        Wide_Cross1.Write(My.Resources.Wide_Cross1, 0, My.Resources.Wide_Cross1.Length)
        Wide_Cross1.Close()

        ' zeep_cross is the twelfth and last pair, which makes twenty-four crosshair files written
        ' on every run.
        If IO.File.Exists(path + "\materials\VGUI\crosshairs\zeep_cross.vmt") = True Then
            IO.File.Copy(path + "\materials\VGUI\crosshairs\zeep_cross.vmt", path + "\_quasator_backup\materials\VGUI\crosshairs\zeep_cross.vmt", True)
        End If
        Dim zeep_cross As New FileStream(path + "\materials\VGUI\crosshairs\zeep_cross.vmt", FileMode. _
                                        Create)
        zeep_cross.Write(My.Resources.zeep_cross, 0, My.Resources.zeep_cross.Length)
        zeep_cross.Close()
        If IO.File.Exists(path + "\materials\VGUI\crosshairs\zeep_cross.vtf") = True Then
            IO.File.Copy(path + "\materials\VGUI\crosshairs\zeep_cross.vtf", path + "\_quasator_backup\materials\VGUI\crosshairs\zeep_cross.vtf", True)
        End If
        Dim zeep_cross1 As New FileStream(path + "\materials\VGUI\crosshairs\zeep_cross.vtf", FileMode. _
                                        Create)
        zeep_cross1.Write(My.Resources.zeep_cross1, 0, My.Resources.zeep_cross1.Length)
        zeep_cross1.Close()

        'resource folder

        If IO.File.Exists(path + "\resource\ChatScheme.res") = True Then
            IO.File.Copy(path + "\resource\ChatScheme.res", path + "\_quasator_backup\resource\ChatScheme.res", True)
        End If
        Dim ChatScheme As New FileStream(path + "\resource\ChatScheme.res", FileMode. _
                                        Create)
        ChatScheme.Write(My.Resources.ChatScheme, 0, My.Resources.ChatScheme.Length)
        ChatScheme.Close()

        ' dodlogo.ttf is a font file, but it is handled like every other file: its bytes are
        ' copied unchanged from the resource.
        If IO.File.Exists(path + "\resource\dodlogo.ttf") = True Then
            IO.File.Copy(path + "\resource\dodlogo.ttf", path + "\_quasator_backup\resource\dodlogo.ttf", True)
        End If
        Dim dodlogo As New FileStream(path + "\resource\dodlogo.ttf", FileMode. _
                                        Create)
        dodlogo.Write(My.Resources.dodlogo, 0, My.Resources.dodlogo.Length)
        dodlogo.Close()

        If IO.File.Exists(path + "\resource\GameMenu.res") = True Then
            IO.File.Copy(path + "\resource\GameMenu.res", path + "\_quasator_backup\resource\GameMenu.res", True)
        End If
        Dim GameMenu As New FileStream(path + "\resource\GameMenu.res", FileMode. _
                                        Create)
        GameMenu.Write(My.Resources.GameMenu, 0, My.Resources.GameMenu.Length)
        GameMenu.Close()

        If IO.File.Exists(path + "\resource\SourceScheme.res") = True Then
            IO.File.Copy(path + "\resource\SourceScheme.res", path + "\_quasator_backup\resource\SourceScheme.res", True)
        End If
        Dim SourceScheme As New FileStream(path + "\resource\SourceScheme.res", FileMode. _
                                        Create)
        SourceScheme.Write(My.Resources.SourceScheme, 0, My.Resources.SourceScheme.Length)
        SourceScheme.Close()

        'RESOURCE/UI FOLDER


        If IO.File.Exists(path + "\resource\UI\BaseChat.res") = True Then
            IO.File.Copy(path + "\resource\UI\BaseChat.res", path + "\_quasator_backup\resource\UI\BaseChat.res", True)
        End If
        Dim BaseChat As New FileStream(path + "\resource\UI\BaseChat.res", FileMode. _
                                        Create)
        BaseChat.Write(My.Resources.BaseChat, 0, My.Resources.BaseChat.Length)
        BaseChat.Close()

        If IO.File.Exists(path + "\resource\UI\ChatFilters.res") = True Then
            IO.File.Copy(path + "\resource\UI\ChatFilters.res", path + "\_quasator_backup\resource\UI\ChatFilters.res", True)
        End If
        Dim ChatFilters As New FileStream(path + "\resource\UI\ChatFilters.res", FileMode. _
                                        Create)
        ChatFilters.Write(My.Resources.ChatFilters, 0, My.Resources.ChatFilters.Length)
        ChatFilters.Close()

        If IO.File.Exists(path + "\resource\UI\Classmenu_Allies.res") = True Then
            IO.File.Copy(path + "\resource\UI\Classmenu_Allies.res", path + "\_quasator_backup\resource\UI\Classmenu_Allies.res", True)
        End If
        Dim Classmenu_Allies As New FileStream(path + "\resource\UI\Classmenu_Allies.res", FileMode. _
                                        Create)
        Classmenu_Allies.Write(My.Resources.Classmenu_Allies, 0, My.Resources.Classmenu_Allies.Length)
        Classmenu_Allies.Close()

        If IO.File.Exists(path + "\resource\UI\Classmenu_Axis.res") = True Then
            IO.File.Copy(path + "\resource\UI\Classmenu_Axis.res", path + "\_quasator_backup\resource\UI\Classmenu_Axis.res", True)
        End If
        Dim Classmenu_Axis As New FileStream(path + "\resource\UI\Classmenu_Axis.res", FileMode. _
                                        Create)
        Classmenu_Axis.Write(My.Resources.Classmenu_Axis, 0, My.Resources.Classmenu_Axis.Length)
        Classmenu_Axis.Close()

        If IO.File.Exists(path + "\resource\UI\hudCapturePanel.res") = True Then
            IO.File.Copy(path + "\resource\UI\hudCapturePanel.res", path + "\_quasator_backup\resource\UI\hudCapturePanel.res", True)
        End If
        Dim hudCapturePanel As New FileStream(path + "\resource\UI\hudCapturePanel.res", FileMode. _
                                        Create)
        ' The resource is spelled HudCapturePanel and the stream hudCapturePanel. Visual Basic
        ' ignores case in identifiers, so each spelling refers to the same name whatever the
        ' capitals. The file on disk takes its case from the string literal.
        hudCapturePanel.Write(My.Resources.HudCapturePanel, 0, My.Resources.HudCapturePanel.Length)
        hudCapturePanel.Close()

        If IO.File.Exists(path + "\resource\UI\hudCurrentWeapon.res") = True Then
            IO.File.Copy(path + "\resource\UI\hudCurrentWeapon.res", path + "\_quasator_backup\resource\UI\hudCurrentWeapon.res", True)
        End If
        Dim hudCurrentWeapon As New FileStream(path + "\resource\UI\hudCurrentWeapon.res", FileMode. _
                                        Create)
        hudCurrentWeapon.Write(My.Resources.HudCurrentWeapon, 0, My.Resources.HudCurrentWeapon.Length)
        hudCurrentWeapon.Close()

        If IO.File.Exists(path + "\resource\UI\hudPlayerStatusFireSelect.res") = True Then
            IO.File.Copy(path + "\resource\UI\hudPlayerStatusFireSelect.res", path + "\_quasator_backup\resource\UI\hudPlayerStatusFireSelect.res", True)
        End If
        Dim hudPlayerStatusFireSelect As New FileStream(path + "\resource\UI\hudPlayerStatusFireSelect.res", FileMode. _
                                        Create)
        hudPlayerStatusFireSelect.Write(My.Resources.HudPlayerStatusFireSelect, 0, My.Resources.HudPlayerStatusFireSelect.Length)
        hudPlayerStatusFireSelect.Close()

        If IO.File.Exists(path + "\resource\UI\hudPlayerStatusMGHeat.res") = True Then
            IO.File.Copy(path + "\resource\UI\hudPlayerStatusMGHeat.res", path + "\_quasator_backup\resource\UI\hudPlayerStatusMGHeat.res", True)
        End If
        Dim hudPlayerStatusMGHeat As New FileStream(path + "\resource\UI\hudPlayerStatusMGHeat.res", FileMode. _
                                        Create)
        hudPlayerStatusMGHeat.Write(My.Resources.HudPlayerStatusMGHeat, 0, My.Resources.HudPlayerStatusMGHeat.Length)
        hudPlayerStatusMGHeat.Close()

        If IO.File.Exists(path + "\resource\UI\hudPlayerStatusPanel.res") = True Then
            IO.File.Copy(path + "\resource\UI\hudPlayerStatusPanel.res", path + "\_quasator_backup\resource\UI\hudPlayerStatusPanel.res", True)
        End If
        Dim hudPlayerStatusPanel As New FileStream(path + "\resource\UI\hudPlayerStatusPanel.res", FileMode. _
                                        Create)
        hudPlayerStatusPanel.Write(My.Resources.HudPlayerStatusPanel, 0, My.Resources.HudPlayerStatusPanel.Length)
        hudPlayerStatusPanel.Close()


        If IO.File.Exists(path + "\resource\UI\hudPlayerStatusStamina.res") = True Then
            IO.File.Copy(path + "\resource\UI\hudPlayerStatusStamina.res", path + "\_quasator_backup\resource\UI\hudPlayerStatusStamina.res", True)
        End If
        Dim hudPlayerStatusStamina As New FileStream(path + "\resource\UI\hudPlayerStatusStamina.res", FileMode. _
                                        Create)
        hudPlayerStatusStamina.Write(My.Resources.HudPlayerStatusStamina, 0, My.Resources.HudPlayerStatusStamina.Length)
        hudPlayerStatusStamina.Close()


        If IO.File.Exists(path + "\resource\UI\MenuBackground.res") = True Then
            IO.File.Copy(path + "\resource\UI\MenuBackground.res", path + "\_quasator_backup\resource\UI\MenuBackground.res", True)
        End If
        Dim MenuBackground As New FileStream(path + "\resource\UI\MenuBackground.res", FileMode. _
                                        Create)
        MenuBackground.Write(My.Resources.MenuBackground, 0, My.Resources.MenuBackground.Length)
        MenuBackground.Close()


        If IO.File.Exists(path + "\resource\UI\Pluginhud.res") = True Then
            IO.File.Copy(path + "\resource\UI\Pluginhud.res", path + "\_quasator_backup\resource\UI\Pluginhud.res", True)
        End If
        Dim Pluginhud As New FileStream(path + "\resource\UI\Pluginhud.res", FileMode. _
                                        Create)
        ' PluginHud and Pluginhud also differ only in case, so this is the same resource property,
        ' and Pluginhud.res is the name written.
        Pluginhud.Write(My.Resources.PluginHud, 0, My.Resources.PluginHud.Length)
        Pluginhud.Close()

        If IO.File.Exists(path + "\resource\UI\Teammenu.res") = True Then
            IO.File.Copy(path + "\resource\UI\Teammenu.res", path + "\_quasator_backup\resource\UI\Teammenu.res", True)
        End If
        Dim Teammenu As New FileStream(path + "\resource\UI\Teammenu.res", FileMode. _
                                        Create)
        Teammenu.Write(My.Resources.Teammenu, 0, My.Resources.Teammenu.Length)
        Teammenu.Close()

        If IO.File.Exists(path + "\resource\UI\TextWindow.res") = True Then
            IO.File.Copy(path + "\resource\UI\TextWindow.res", path + "\_quasator_backup\resource\UI\TextWindow.res", True)
        End If
        Dim TextWindow As New FileStream(path + "\resource\UI\TextWindow.res", FileMode. _
                                        Create)
        TextWindow.Write(My.Resources.TextWindow, 0, My.Resources.TextWindow.Length)
        TextWindow.Close()

        If IO.File.Exists(path + "\resource\UI\Win_Allies.res") = True Then
            IO.File.Copy(path + "\resource\UI\Win_Allies.res", path + "\_quasator_backup\resource\UI\Win_Allies.res", True)
        End If
        Dim Win_Allies As New FileStream(path + "\resource\UI\Win_Allies.res", FileMode. _
                                        Create)
        Win_Allies.Write(My.Resources.Win_Allies, 0, My.Resources.Win_Allies.Length)
        Win_Allies.Close()

        If IO.File.Exists(path + "\resource\UI\Win_Axis.res") = True Then
            IO.File.Copy(path + "\resource\UI\Win_Axis.res", path + "\_quasator_backup\resource\UI\Win_Axis.res", True)
        End If
        Dim Win_Axis As New FileStream(path + "\resource\UI\Win_Axis.res", FileMode. _
                                        Create)
        Win_Axis.Write(My.Resources.Win_Axis, 0, My.Resources.Win_Axis.Length)
        Win_Axis.Close()

        'scripts
        If IO.File.Exists(path + "\scripts\hudLayout.res") = True Then
            IO.File.Copy(path + "\scripts\hudLayout.res", path + "\_quasator_backup\scripts\hudLayout.res", True)
        End If
        Dim HudLayout As New FileStream(path + "\scripts\hudLayout.res", FileMode. _
                                        Create)
        HudLayout.Write(My.Resources.HudLayout, 0, My.Resources.HudLayout.Length)
        HudLayout.Close()


        'OPEN streamwrite to cfg\valve.rc allow us to change all
        'delete valve.rc

        If IO.File.Exists(path + "\cfg\valve.rc") = True Then
            ' Its whole content is rebuilt below, so it is copied to _quasator_backup first.
            IO.File.Copy(path + "\cfg\valve.rc", path + "\_quasator_backup\cfg\valve.rc", True)
            ' The copy has to run before Delete, or there would be nothing left to back up. On a
            ' first install both steps are skipped, and File.Create below makes the file new.
            IO.File.Delete(path + "\cfg\valve.rc")
        End If

        'create empty valve.rc
        Dim file As FileStream
        ' The file is created empty and closed again, so the writer opened in append mode below
        ' starts from an empty file. The result holds only the lines written here.
        file = IO.File.Create(path + "\cfg\valve.rc")
        ' File.Create opens the file with FileShare.None. If this handle stayed open, the
        ' StreamWriter below could not open the same path and would throw IOException.
        file.Close()

        ' Every file call in this method goes through IO.File. In Visual Basic, which ignores
        ' case, an unqualified File inside this procedure would refer to the local variable file,
        ' a FileStream, instead of the System.IO.File class.
        file = Nothing
        '****Open valve.rc

        Dim sw As StreamWriter
        ' ASCII encoding writes no byte-order mark, and any character outside ASCII would become
        ' "?". Every line written below is plain ASCII.
        sw = New StreamWriter((path + "\cfg\valve.rc"), True, System.Text.Encoding.ASCII)
        ' Each WriteLine ends its text with the writer's NewLine, which is CRLF by default on
        ' Windows, so the rc file has Windows line ends throughout.
        sw.WriteLine("// load the base configuration")
        sw.WriteLine("//exec default.cfg")
        ' WriteLine(vbCrLf) writes the CRLF it is given and then its own line end, so each of
        ' these calls leaves two empty lines between the groups.
        sw.WriteLine(vbCrLf)
        sw.WriteLine("// Setup custom controller")
        sw.WriteLine("//exec joystick.cfg")
        sw.WriteLine(vbCrLf)
        sw.WriteLine("// run a user script file if present")
        sw.WriteLine("//exec autoexec.cfg")
        sw.WriteLine(vbCrLf)
        sw.WriteLine("//")
        sw.WriteLine("// stuff command line statements")
        sw.WriteLine("//")
        ' Apart from the blank lines, only five lines in the rc file are written without a leading
        ' //: stuffcmds, the con_enable line and the three exec lines at the end. Every other line
        ' starts with //.
        sw.WriteLine("stuffcmds")
        sw.WriteLine(vbCrLf)
        sw.WriteLine("//display the startup level")
        sw.WriteLine("//startupmenu")
        sw.WriteLine(vbCrLf)
        sw.WriteLine("// GUI")
        ' Chr(34) is the double-quote character, so the line written is: con_enable "1".
        sw.WriteLine("con_enable " + Chr(34) + "1" + Chr(34))
        ' fps.cfg is written further down only when proc_option matches one of the five codes.
        ' Otherwise this line runs whatever fps.cfg was already in the folder, or finds none.
        ' bind.cfg and userconfig.cfg were written above on every run.
        sw.WriteLine("exec fps.cfg")
        sw.WriteLine("exec bind.cfg")
        sw.WriteLine("exec userconfig.cfg")
        ' Close flushes the StreamWriter's buffer to disk and releases the file; without it the
        ' last lines could stay in memory. The finished file ends with the userconfig.cfg exec
        ' line followed by CRLF.
        sw.Close()
        sw = Nothing


        ' --- MATERIALS/CONSOLE folder
        If bg_option = "dodit" Then
            ' Each background option writes two files. Here the resource ending in 1 fills
            ' background01.vtf and the one ending in w fills background01_widescreen.vtf, so
            ' dodit1 and doditw belong together. An unknown bg_option writes neither file and
            ' leaves the existing backgrounds in place.
            If IO.File.Exists(path + "\materials\console\background01.vtf") = True Then
                ' Only one branch of this chain runs, so each background file is backed up at most
                ' once per run, even though the backup lines appear in every branch.
                IO.File.Copy(path + "\materials\console\background01.vtf", path + "\_quasator_backup\materials\console\background01.vtf", True)
            End If
            Dim dodit1 As New FileStream(path + "\materials\console\background01.vtf", FileMode. _
                                            Create)
            dodit1.Write(My.Resources.dodit1, 0, My.Resources.dodit1.Length)
            dodit1.Close()

            If IO.File.Exists(path + "\materials\console\background01_widescreen.vtf") = True Then
                IO.File.Copy(path + "\materials\console\background01_widescreen.vtf", path + "\_quasator_backup\materials\console\background01_widescreen.vtf", True)
            End If
            Dim doditw As New FileStream(path + "\materials\console\background01_widescreen.vtf", FileMode. _
                                            Create)
            doditw.Write(My.Resources.doditw, 0, My.Resources.doditw.Length)
            doditw.Close()
        ElseIf bg_option = "classic" Then
            ' The classic branch writes the same two files from classic1 and classicw. Only the
            ' resource pair changes from one branch to the next.
            If IO.File.Exists(path + "\materials\console\background01.vtf") = True Then
                IO.File.Copy(path + "\materials\console\background01.vtf", path + "\_quasator_backup\materials\console\background01.vtf", True)
            End If
            Dim classic1 As New FileStream(path + "\materials\console\background01.vtf", FileMode. _
                                            Create)
            classic1.Write(My.Resources.classic1, 0, My.Resources.classic1.Length)
            classic1.Close()

            If IO.File.Exists(path + "\materials\console\background01_widescreen.vtf") = True Then
                IO.File.Copy(path + "\materials\console\background01_widescreen.vtf", path + "\_quasator_backup\materials\console\background01_widescreen.vtf", True)
            End If
            Dim classicw As New FileStream(path + "\materials\console\background01_widescreen.vtf", FileMode. _
                                            Create)
            classicw.Write(My.Resources.classicw, 0, My.Resources.classicw.Length)
            classicw.Close()
        ElseIf bg_option = "vnt0" Then
            ' For bg_option = "vnt0" the naming rule gives vnt0 + 1 = vnt01 for background01.vtf
            ' and vnt0 + w = vnt0w for the widescreen file.
            If IO.File.Exists(path + "\materials\console\background01.vtf") = True Then
                IO.File.Copy(path + "\materials\console\background01.vtf", path + "\_quasator_backup\materials\console\background01.vtf", True)
            End If
            Dim vnt01 As New FileStream(path + "\materials\console\background01.vtf", FileMode. _
                                            Create)
            vnt01.Write(My.Resources.vnt01, 0, My.Resources.vnt01.Length)
            vnt01.Close()

            If IO.File.Exists(path + "\materials\console\background01_widescreen.vtf") = True Then
                IO.File.Copy(path + "\materials\console\background01_widescreen.vtf", path + "\_quasator_backup\materials\console\background01_widescreen.vtf", True)
            End If
            Dim vnt0w As New FileStream(path + "\materials\console\background01_widescreen.vtf", FileMode. _
                                            Create)
            vnt0w.Write(My.Resources.vnt0w, 0, My.Resources.vnt0w.Length)
            vnt0w.Close()
        ElseIf bg_option = "vnt1" Then
            ' For bg_option = "vnt1" the same rule gives vnt11 and vnt1w. The vnt15 branch below
            ' follows it too, so its resources are vnt151 and vnt15w, not vnt11-style names.
            If IO.File.Exists(path + "\materials\console\background01.vtf") = True Then
                IO.File.Copy(path + "\materials\console\background01.vtf", path + "\_quasator_backup\materials\console\background01.vtf", True)
            End If
            Dim vnt11 As New FileStream(path + "\materials\console\background01.vtf", FileMode. _
                                            Create)
            vnt11.Write(My.Resources.vnt11, 0, My.Resources.vnt11.Length)
            vnt11.Close()

            If IO.File.Exists(path + "\materials\console\background01_widescreen.vtf") = True Then
                IO.File.Copy(path + "\materials\console\background01_widescreen.vtf", path + "\_quasator_backup\materials\console\background01_widescreen.vtf", True)
            End If
            Dim vnt1w As New FileStream(path + "\materials\console\background01_widescreen.vtf", FileMode. _
                                            Create)
            vnt1w.Write(My.Resources.vnt1w, 0, My.Resources.vnt1w.Length)
            vnt1w.Close()
        ElseIf bg_option = "vnt15" Then
            ' For bg_option = "vnt15" the code plus 1 gives vnt151 for background01.vtf and the
            ' code plus w gives vnt15w for the widescreen file. The resources differ from the vnt1
            ' pair only by the extra 5.
            If IO.File.Exists(path + "\materials\console\background01.vtf") = True Then
                IO.File.Copy(path + "\materials\console\background01.vtf", path + "\_quasator_backup\materials\console\background01.vtf", True)
            End If
            Dim vnt151 As New FileStream(path + "\materials\console\background01.vtf", FileMode. _
                                            Create)
            vnt151.Write(My.Resources.vnt151, 0, My.Resources.vnt151.Length)
            vnt151.Close()

            If IO.File.Exists(path + "\materials\console\background01_widescreen.vtf") = True Then
                IO.File.Copy(path + "\materials\console\background01_widescreen.vtf", path + "\_quasator_backup\materials\console\background01_widescreen.vtf", True)
            End If
            Dim vnt15w As New FileStream(path + "\materials\console\background01_widescreen.vtf", FileMode. _
                                            Create)
            vnt15w.Write(My.Resources.vnt15w, 0, My.Resources.vnt15w.Length)
            vnt15w.Close()
        End If


        'optimisation processeur
        If proc_option = "intel" Then
            ' Each processor code fills the same single file, cfg\fps.cfg, from its own resource.
            ' The backup of fps.cfg happens inside each branch, so it happens only when one of the
            ' codes matches.
            If IO.File.Exists(path + "\cfg\fps.cfg") = True Then
                ' Only one branch of this chain runs, so fps.cfg is written at most once per run.
                ' Here the resource name is the code itself with no suffix, unlike the background
                ' pairs.
                IO.File.Copy(path + "\cfg\fps.cfg", path + "\_quasator_backup\cfg\fps.cfg", True)
            End If
            Dim intel As New FileStream(path + "\cfg\fps.cfg", FileMode. _
                                            Create)
            intel.Write(My.Resources.intel, 0, My.Resources.intel.Length)
            intel.Close()
        ElseIf proc_option = "intelP4" Then
            If IO.File.Exists(path + "\cfg\fps.cfg") = True Then
                IO.File.Copy(path + "\cfg\fps.cfg", path + "\_quasator_backup\cfg\fps.cfg", True)
            End If
            Dim intelP4 As New FileStream(path + "\cfg\fps.cfg", FileMode. _
                                            Create)
            intelP4.Write(My.Resources.intelP4, 0, My.Resources.intelP4.Length)
            intelP4.Close()
        ElseIf proc_option = "intelX2" Then
            If IO.File.Exists(path + "\cfg\fps.cfg") = True Then
                IO.File.Copy(path + "\cfg\fps.cfg", path + "\_quasator_backup\cfg\fps.cfg", True)
            End If
            Dim intelX2 As New FileStream(path + "\cfg\fps.cfg", FileMode. _
                                            Create)
            intelX2.Write(My.Resources.intelX2, 0, My.Resources.intelX2.Length)
            intelX2.Close()
        ElseIf proc_option = "amd" Then
            If IO.File.Exists(path + "\cfg\fps.cfg") = True Then
                IO.File.Copy(path + "\cfg\fps.cfg", path + "\_quasator_backup\cfg\fps.cfg", True)
            End If
            Dim amd As New FileStream(path + "\cfg\fps.cfg", FileMode. _
                                            Create)
            amd.Write(My.Resources.amd, 0, My.Resources.amd.Length)
            amd.Close()
        ElseIf proc_option = "amdX2" Then
            If IO.File.Exists(path + "\cfg\fps.cfg") = True Then
                IO.File.Copy(path + "\cfg\fps.cfg", path + "\_quasator_backup\cfg\fps.cfg", True)
            End If
            Dim amdX2 As New FileStream(path + "\cfg\fps.cfg", FileMode. _
                                            Create)
            amdX2.Write(My.Resources.amdX2, 0, My.Resources.amdX2.Length)
            amdX2.Close()
        End If


        ' The colour codes are tested here in the order orange, noir, rouge, bleu, blanc, which
        ' differs from the order in Load. The codes exclude one another, so the order does not
        ' change the result.
        If color_option = "orange" Then
            ' Each colour writes ClientScheme.res and HudPlayerStatusHealth.res together, both
            ' taken from resources with the same colour prefix. An unknown color_option writes
            ' neither file, and both originals stay in place.
            If IO.File.Exists(path + "\resource\ClientScheme.res") = True Then
                ' ClientScheme.res goes into resource and the health panel into resource\UI. Their
                ' backups land in the matching folders made at the top of the method.
                IO.File.Copy(path + "\resource\ClientScheme.res", path + "\_quasator_backup\resource\ClientScheme.res", True)
            End If
            Dim orange_ClientScheme As New FileStream(path + "\resource\ClientScheme.res", FileMode. _
                                            Create)
            orange_ClientScheme.Write(My.Resources.orange_ClientScheme, 0, My.Resources.orange_ClientScheme.Length)
            orange_ClientScheme.Close()

            If IO.File.Exists(path + "\resource\UI\HudPlayerStatusHealth.res") = True Then
                IO.File.Copy(path + "\resource\UI\HudPlayerStatusHealth.res", path + "\_quasator_backup\resource\UI\HudPlayerStatusHealth.res", True)
            End If
            Dim orange_HudPlayerStatusHealth As New FileStream(path + "\resource\UI\HudPlayerStatusHealth.res", FileMode. _
                                            Create)
            orange_HudPlayerStatusHealth.Write(My.Resources.orange_HudPlayerStatusHealth, 0, My.Resources.orange_HudPlayerStatusHealth.Length)
            orange_HudPlayerStatusHealth.Close()
        ElseIf color_option = "noir" Then
            If IO.File.Exists(path + "\resource\ClientScheme.res") = True Then
                IO.File.Copy(path + "\resource\ClientScheme.res", path + "\_quasator_backup\resource\ClientScheme.res", True)
            End If
            ' For color_option = "noir" the resources are noir_ClientScheme and
            ' noir_HudPlayerStatusHealth: the code, an underscore, then the file's base name.
            ' Every colour branch follows the same rule.
            Dim noir_ClientScheme As New FileStream(path + "\resource\ClientScheme.res", FileMode. _
                                            Create)
            noir_ClientScheme.Write(My.Resources.noir_ClientScheme, 0, My.Resources.noir_ClientScheme.Length)
            noir_ClientScheme.Close()

            If IO.File.Exists(path + "\resource\UI\HudPlayerStatusHealth.res") = True Then
                IO.File.Copy(path + "\resource\UI\HudPlayerStatusHealth.res", path + "\_quasator_backup\resource\UI\HudPlayerStatusHealth.res", True)
            End If
            Dim noir_HudPlayerStatusHealth As New FileStream(path + "\resource\UI\HudPlayerStatusHealth.res", FileMode. _
                                            Create)
            noir_HudPlayerStatusHealth.Write(My.Resources.noir_HudPlayerStatusHealth, 0, My.Resources.noir_HudPlayerStatusHealth.Length)
            noir_HudPlayerStatusHealth.Close()
        ElseIf color_option = "rouge" Then
            If IO.File.Exists(path + "\resource\ClientScheme.res") = True Then
                IO.File.Copy(path + "\resource\ClientScheme.res", path + "\_quasator_backup\resource\ClientScheme.res", True)
            End If
            Dim rouge_ClientScheme As New FileStream(path + "\resource\ClientScheme.res", FileMode. _
                                            Create)
            rouge_ClientScheme.Write(My.Resources.rouge_ClientScheme, 0, My.Resources.rouge_ClientScheme.Length)
            rouge_ClientScheme.Close()

            If IO.File.Exists(path + "\resource\UI\HudPlayerStatusHealth.res") = True Then
                IO.File.Copy(path + "\resource\UI\HudPlayerStatusHealth.res", path + "\_quasator_backup\resource\UI\HudPlayerStatusHealth.res", True)
            End If
            Dim rouge_HudPlayerStatusHealth As New FileStream(path + "\resource\UI\HudPlayerStatusHealth.res", FileMode. _
                                            Create)
            rouge_HudPlayerStatusHealth.Write(My.Resources.rouge_HudPlayerStatusHealth, 0, My.Resources.rouge_HudPlayerStatusHealth.Length)
            rouge_HudPlayerStatusHealth.Close()
        ElseIf color_option = "bleu" Then
            If IO.File.Exists(path + "\resource\ClientScheme.res") = True Then
                IO.File.Copy(path + "\resource\ClientScheme.res", path + "\_quasator_backup\resource\ClientScheme.res", True)
            End If
            Dim bleu_ClientScheme As New FileStream(path + "\resource\ClientScheme.res", FileMode. _
                                            Create)
            bleu_ClientScheme.Write(My.Resources.bleu_ClientScheme, 0, My.Resources.bleu_ClientScheme.Length)
            bleu_ClientScheme.Close()

            If IO.File.Exists(path + "\resource\UI\HudPlayerStatusHealth.res") = True Then
                IO.File.Copy(path + "\resource\UI\HudPlayerStatusHealth.res", path + "\_quasator_backup\resource\UI\HudPlayerStatusHealth.res", True)
            End If
            Dim bleu_HudPlayerStatusHealth As New FileStream(path + "\resource\UI\HudPlayerStatusHealth.res", FileMode. _
                                            Create)
            bleu_HudPlayerStatusHealth.Write(My.Resources.bleu_HudPlayerStatusHealth, 0, My.Resources.bleu_HudPlayerStatusHealth.Length)
            bleu_HudPlayerStatusHealth.Close()
        ElseIf color_option = "blanc" Then
            If IO.File.Exists(path + "\resource\ClientScheme.res") = True Then
                IO.File.Copy(path + "\resource\ClientScheme.res", path + "\_quasator_backup\resource\ClientScheme.res", True)
            End If
            Dim blanc_ClientScheme As New FileStream(path + "\resource\ClientScheme.res", FileMode. _
                                            Create)
            blanc_ClientScheme.Write(My.Resources.blanc_ClientScheme, 0, My.Resources.blanc_ClientScheme.Length)
            blanc_ClientScheme.Close()

            If IO.File.Exists(path + "\resource\UI\HudPlayerStatusHealth.res") = True Then
                IO.File.Copy(path + "\resource\UI\HudPlayerStatusHealth.res", path + "\_quasator_backup\resource\UI\HudPlayerStatusHealth.res", True)
            End If
            Dim blanc_HudPlayerStatusHealth As New FileStream(path + "\resource\UI\HudPlayerStatusHealth.res", FileMode. _
                                            Create)
            blanc_HudPlayerStatusHealth.Write(My.Resources.blanc_HudPlayerStatusHealth, 0, My.Resources.blanc_HudPlayerStatusHealth.Length)
            blanc_HudPlayerStatusHealth.Close()
        End If

        ' Only "1" and "0" pick a file pair: "1" uses the perso_ resources and "0" the base_
        ' resources. Both language files are always written together, so the French and English
        ' texts stay the same variant. Any other value leaves both files untouched.
        If succes_option = "1" Then
            ' With succes_option = "1", dod_french.txt is filled from perso_french first, and then
            ' dod_english.txt from perso_english.
            If IO.File.Exists(path + "\resource\dod_french.txt") = True Then
                IO.File.Copy(path + "\resource\dod_french.txt", path + "\_quasator_backup\resource\dod_french.txt", True)
            End If
            Dim perso_french As New FileStream(path + "\resource\dod_french.txt", FileMode. _
                                            Create)
            perso_french.Write(My.Resources.perso_french, 0, My.Resources.perso_french.Length)
            perso_french.Close()

            If IO.File.Exists(path + "\resource\dod_english.txt") = True Then
                IO.File.Copy(path + "\resource\dod_english.txt", path + "\_quasator_backup\resource\dod_english.txt", True)
            End If
            Dim perso_english As New FileStream(path + "\resource\dod_english.txt", FileMode. _
                                            Create)
            perso_english.Write(My.Resources.perso_english, 0, My.Resources.perso_english.Length)
            perso_english.Close()

        ElseIf succes_option = "0" Then
            ' With succes_option = "0", the same two files come from base_french and base_english,
            ' and each is backed up first like every other file.
            If IO.File.Exists(path + "\resource\dod_french.txt") = True Then
                IO.File.Copy(path + "\resource\dod_french.txt", path + "\_quasator_backup\resource\dod_french.txt", True)
            End If
            Dim base_french As New FileStream(path + "\resource\dod_french.txt", FileMode. _
                                            Create)
            base_french.Write(My.Resources.base_french, 0, My.Resources.base_french.Length)
            base_french.Close()

            If IO.File.Exists(path + "\resource\dod_english.txt") = True Then
                IO.File.Copy(path + "\resource\dod_english.txt", path + "\_quasator_backup\resource\dod_english.txt", True)
            End If
            Dim base_english As New FileStream(path + "\resource\dod_english.txt", FileMode. _
                                            Create)
            base_english.Write(My.Resources.base_english, 0, My.Resources.base_english.Length)
            ' This is the last file written. Closing it before the registry calls means both
            ' language files are complete on disk by the time the install is recorded.
            base_english.Close()
        End If

        'QuasaTor registery install declaration
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\QuasaTor_DoD", "QuasaTor_DoD_HuD_Installed", "1")
        ' These two values are written last, together with the one just above. Their presence
        ' under HKEY_CURRENT_USER\SOFTWARE\QuasaTor_DoD therefore shows that every earlier step
        ' finished without an exception. SetValue creates the key if it is missing and stores both
        ' values as strings. path is stored exactly as it was used to build the file paths above.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\QuasaTor_DoD", "DoD_Install_Path", path)


    End Sub

End Class
