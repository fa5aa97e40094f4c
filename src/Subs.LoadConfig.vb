' Fills the shared Config object with default settings and then overrides them from the ini file
' named by file_Ini. load_Configfile first assigns every default, then reads the whole file into
' one string whose lines are joined by "::", and pulls out each value by searching for its "key="
' text and cutting up to the next "::". On a first run (no file, an empty file, or an error while
' checking) it asks for a language, hands the defaults to save_Configfile, calls Set_Language and
' returns. Otherwise it ends by handing the merged settings to save_Configfile. Runtime errors are
' suppressed, so a value that cannot be found or converted leaves its default in place.
Partial Module Subs

    ''' <summary>
    ''' Every field gets a default first and is then overwritten only by keys that are present in
    ''' the file. Calling this again therefore replaces any in-memory Config changes with the file's
    ''' values, plus these defaults for keys the file lacks.
    ''' </summary>
    Sub load_Configfile()
        ' With Resume Next, a runtime error such as a failed string conversion or an overflowing
        ' CByte skips only the statement that raised it. For the single-line If statements below,
        ' that means the field simply keeps its default. Err.Number is checked explicitly only at
        ' the points where an error must stop the load.
        On Error Resume Next
        'QC1-ini-Datei laden...

        'Erst mal Defaultwerte setzen, falls nichts in ini gefunden wird:
        '@@@@@@@@@ config.exportwerte
        Config.exportfile = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\ex.csv"
        ' All defaults are written before the file is touched, so a key that is absent, misspelled
        ' or unconvertible in the ini leaves exactly the value set in this block.
        Config.exporttype = 0
        ' The doubled quotes in the literal become single quote characters, so the stored template
        ' is [&WKN];"[&Quote.Int],[&Quote.Frac]";[&Date]. That is three semicolon-separated
        ' fields, and the middle one is wrapped in quotes and built from an integer part and a
        ' fractional part joined by a comma.
        Config.exportformat_quicken = "[&WKN];""[&Quote.Int],[&Quote.Frac]"";[&Date]"   'neu
        ' The export settings come in four slots (quicken, custom1, custom2, custom3), and the
        ' format, header, footer, exe and launch fields follow that naming. Only the quicken
        ' format has a non-empty default.
        Config.exportformat_custom1 = ""                        'neu
        Config.exportformat_custom2 = ""                        'neu
        Config.exportformat_custom3 = ""                        'neu
        ' exportFrom defaults to a fixed early date and exportTo to the moment of loading, so with
        ' no ini values the range between them covers everything dated up to the load.
        Config.exportFrom = #01/01/1900#
        Config.exportTo = Now
        Config.Skin = "Money Twins"
        ' Both default file paths are built from the user's Personal folder plus a fixed file
        ' name. Neither path is checked for existence here.
        Config.importfile = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\im.csv"
        Config.importtype = 0
        ' importformat0 starts with the same template as the quicken export, while importformat1
        ' to importformat3 start empty. The four import slots also each have a header count and a
        ' footer count, numbered 0 to 3.
        Config.importformat0 = "[&WKN];""[&Quote.Int],[&Quote.Frac]"";[&Date]"
        Config.importformat1 = ""
        Config.importformat2 = ""
        Config.importformat3 = ""
        ' Import header and footer counts start at zero. When read from the file further down they
        ' go through CByte, so a stored value that is non-numeric or outside 0 to 255 raises an
        ' error that Resume Next swallows, and the zero stays.
        Config.importFooter0 = 0
        Config.importFooter1 = 0
        Config.importFooter2 = 0
        Config.importFooter3 = 0
        Config.importHeader0 = 0
        Config.importHeader1 = 0
        Config.importHeader2 = 0
        Config.importHeader3 = 0
        ' Export headers, footers and executable paths default to empty strings for all four
        ' slots. When read back they are trimmed, so leading or trailing blanks typed into the ini
        ' are dropped.
        Config.exportheader_quicken = ""
        Config.exportheader_custom1 = ""
        Config.exportheader_custom2 = ""
        Config.exportheader_custom3 = ""
        Config.exportfooter_quicken = ""
        Config.exportfooter_custom1 = ""
        Config.exportfooter_custom2 = ""
        Config.exportfooter_custom3 = ""
        Config.exportexe_quicken = ""
        Config.exportexe_custom1 = ""
        Config.exportexe_custom2 = ""
        Config.exportexe_custom3 = ""
        ' The launch settings default to 0 and are read back through CByte, with the same 0 to 255
        ' limit as the import header and footer counts.
        Config.exportlaunchParam_quicken = 0
        Config.exportlaunchParam_custom1 = 0
        Config.exportlaunchParam_custom2 = 0
        Config.exportlaunchParam_custom3 = 0
        Config.exportlaunch_quicken = 0
        Config.exportlaunch_custom1 = 0
        Config.exportlaunch_custom2 = 0
        Config.exportlaunch_custom3 = 0
        '@@@@@@@@@ config.AutoUpdate
        'Daten
        Config.AutoUpdate = False
        ' autoupdatetime is later converted with CLng, so the default 60 is kept when the stored
        ' text cannot be converted to a Long.
        Config.autoupdatetime = 60
        Config.autoupdatealllists = False	'Alle stoplost-Wertpapiere in Auto-Update-Liste eintragen?
        Config.autoupdate24 = True 'Auto-Update nur 24h?
        ' The auto-update window defaults to the time-only literals 09:00 to 17:45. The stored
        ' text is assigned later without Trim or an explicit conversion, so the field's own type
        ' decides how it is parsed, and a failed conversion leaves these defaults.
        Config.autoupdatefrom = #09:00#
        Config.autoupdateto = #17:45#
        '@@@@@@@@@ config.Export
        Config.exportoverwrite = 0 'auto-export: Neu anlegen? True->"Welche Datei?" wird nicht gefragt
        ' The auto-export flags default to 0 and are read back untrimmed through implicit
        ' conversion, like most numeric and Boolean settings in this method.
        Config.exportintraday = 0 'auto-export:Welcher Kurs? Kurs, Tagesverlauf?
        Config.exportseparate = 0 'Jedes wertpapier extra oder alle in eine Datei?
        Config.timeout = 60 'Timeout in sek.
        Config.exportall = False	'Alle Werte exportieren? --> egal, wenn in Datei order aufgelost
        '@@@@@@@@@ config.Update
        Config.Intraday = False
        Config.stoploss = False
        Config.exportafterupdate = False 'Datei nach User-Update exporteren?
        Config.Vola_days = 365 'Welcher Zeitraum fuer Volatilitaet wird verwendet
        'Einstellungen / EMail 
        '@@@@@@@@@ config.email
        Config.smtp_authentication = 0
        ' All mail settings start blank or zero, so with no ini the SMTP host, sender and
        ' recipient are empty strings and no scheduled send is switched on.
        Config.smtp_from = ""
        Config.smtp_host = ""
        Config.smtp_list = 0
        Config.smtp_scheduled_list = 0
        Config.smtp_scheduled_0 = 0
        Config.smtp_scheduled_1 = 0
        Config.smtp_scheduled_2 = 0
        Config.smtp_scheduled_3 = 0
        ' The five send times are kept as plain text such as "10:00" and are read back untrimmed,
        ' so a space after "=" in the ini stays part of the string.
        Config.smtp_time = "10:00"
        Config.smtp_time0 = "12:00"
        Config.smtp_time1 = "15:00"
        Config.smtp_time2 = "18:00"
        Config.smtp_time3 = "21:00"
        Config.smtp_password = ""
        Config.smtp_pophost = ""
        Config.smtp_slsb = 0
        Config.smtp_to = ""
        Config.smtp_username = ""
        Config.smtp_html = 1

        ' Reset_Tickers runs after the defaults above and before the file is read, so any Config
        ' values it sets can still be overridden by the ini keys parsed below.
        Reset_Tickers()
        '------------------------------------------
        Config.Language = 1 '@@@@@@ config.language
        Config.ShowHidden = False '@@@@@@@ config.showhidden
        Config.Spectax = True '@@@@@@@ config.spectax
        Config.KeyClick = True '@@@@@@@ config.keyclick
        Config.ResultClick = True '@@@@@@@ config.keyclick
        Config.ShowFilter = False '@@@@@@@ config.showfilter
        Config.AutoSize = True '@@@@@@@ config.autoSize
        '------------------------------------------
        '@@@@@@ config.proxy
        Config.UseProxy = False
        Config.ProxyName = ""
        ' ProxyPort defaults to 80 and is read back with CLng. The proxy name, user name and
        ' password default to empty and are trimmed on read.
        Config.ProxyPort = 80
        Config.ProxyPassword = ""
        Config.ProxyUsername = ""
        '------------------------------------------
        '@@@@@@@@ config.portfolio
        Config.BGcolor_plus = Color.FromArgb(64, 255, 64)
        ' Each background colour has a pale companion with the same dominant channel and the other
        ' channels raised to 200. For example, plus is (64, 255, 64) and pluslight is (200, 255,
        ' 200).
        Config.BGcolor_pluslight = Color.FromArgb(200, 255, 200)
        Config.BGcolor_minus = Color.FromArgb(255, 64, 64)
        Config.BGcolor_minuslight = Color.FromArgb(255, 200, 200)
        Config.BGcolor_null = Color.FromArgb(255, 240, 100)
        ' The default 3 is overwritten by the value stored under the key "xth=" further down.
        Config.X = 3
        Config.FGcolor_plus = Color.FromArgb(0, 164, 0)
        Config.FGcolor_minus = Color.FromArgb(224, 0, 0)
        Config.FGcolor_on = True 'On   : True
        '------------------------------------------
        Config.ServerUpdate = True '@@@@@ config.history
        Config.LastServerUpdate = ""
        '------------------------------------------
        Config.WindowState = Windows.Forms.FormWindowState.Normal '@@@@@ config.window
        ' The window defaults place a 1000 by 600 window at (20, 20) in the Normal state. Stored
        ' values replace them without any check against the current screen.
        Config.WindowLeft = 20
        Config.WindowTop = 20
        Config.WindowWidth = 1000
        Config.WindowHeight = 600
        Config.Portfolio = 0
        '------------------------------------------
        Config.Chart_Volume = True '@@@@@ chart_momentum
        Config.Chart_MA5 = False 'Modul: Chart
        Config.Chart_MA38 = False 'Modul: Chart
        Config.Chart_MA90 = False 'Modul: Chart
        Config.Chart_MA200 = False 'Modul: Chart
        ' Each moving-average flag defaults to False, and each period defaults to the number in
        ' its name. The periods are separate ini keys (chart_ma5_days= and so on), so a stored
        ' period can differ from the number in the flag's name.
        Config.Chart_MA5_Days = 5 'Modul: Chart
        Config.Chart_MA38_Days = 38 'Modul: Chart
        Config.Chart_MA90_Days = 90 'Modul: Chart
        Config.Chart_MA200_Days = 200 'Modul: Chart
        Config.Chart_Trans = True
        ' Chart_Start is set to one year before the moment of loading and Chart_End to that
        ' moment, so the default range is always the last twelve months relative to the load.
        Config.Chart_Start = DateAdd(DateInterval.Year, -1, Now)
        Config.Chart_End = Now
        Config.Chart_Range = 9
        Config.Chart_Range2 = 4
        Config.Diagram = 1
        Config.Chart_Momentum = False
        Config.Chart_BB = False
        ' The factor 2 and the 20 days are stored separately from the Chart_BB on/off flag, and
        ' each has its own ini key.
        Config.Chart_BB_Factor = 2
        Config.Chart_BB_Days = 20
        Config.Chart_slsb = False
        Config.Chart_Aroon = False
        Config.Chart_Type = 0 '@@@@@ chart.chart_Type
        ' The chart window defaults are fractions of the primary screen: 80% of its width and
        ' height, offset by 10% on the left and top, which centres it. On a 1920 by 1080 screen
        ' this gives 1536 by 864 at (192, 108).
        Config.Chart_Width = My.Computer.Screen.Bounds.Width * 0.8
        Config.Chart_Height = My.Computer.Screen.Bounds.Height * 0.8
        Config.Chart_Left = My.Computer.Screen.Bounds.Width * 0.1
        Config.Chart_Top = My.Computer.Screen.Bounds.Height * 0.1
        Config.Chart_Linear = True '@@@@@ chart.chart_linear
        Config.Bank = "http://banking.example/"
        '------------------------------------------
        Config.Backup_Directory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        ' The backup defaults are the Personal folder as target, a frequency of 2, and a
        ' last-backup date far in the past, so Backup_Last lies before any real backup date until
        ' the file provides one.
        Config.Backup_Frequency = 2
        Config.Backup_Last = #01/01/1900#
        '------------------------------------------
        Config.RSS_Enabled = True
        '------------------------------------------
        Config.Ticker_on = True
        Config.Ticker_DisplayTime = 15
        '------------------------------------------
        'qc1.ini laden

        Dim i As Integer
        ' Err is cleared so the test below sees only errors raised while probing the ini file, not
        ' any left over from the default assignments.
        Err.Clear()

        ' Dir$ returns the file name when file_Ini exists and an empty string otherwise, so i is 0
        ' for a missing file.
        i = Len(Dir$(file_Ini, vbNormal))
        ' Or does not short-circuit, so FileLen is evaluated even when Dir$ found nothing. Any of
        ' the three conditions counts as a first run, so an existing but zero-length file is
        ' handled the same as no file.
        If Err.Number <> 0 Or i = 0 Or FileLen(file_Ini) = 0 Then
            ' On a first run the user is asked for a language before saving, so the chosen
            ' language is the only non-default value passed on with the defaults.
            Config.Language = Start.Ask_for_Language() 'Language setzen
            ' The full default set is handed to save_Configfile at this point, and the method
            ' returns right after, so none of the parsing below runs on a first start.
            save_Configfile() 'Defaults bleiben, aber speichern, so wie es ist 
            ' Set_Language is called only on this first-run path. The normal path below sets
            ' Config.Language but does not call it.
            Set_Language()
            Log(q(260))
            Exit Sub
        End If
        Dim fhandle As String
        ' FreeFile supplies an unused file number. It is held in a String variable and converted
        ' implicitly wherever FileOpen, EOF, LineInput and FileClose take it.
        fhandle = FreeFile()

        ' suchstring holds the key currently being looked up. It is reassigned before each lookup,
        ' and the same extraction expression is repeated for every key.
        Dim s As String, z As String
        Dim suchstring As String
        Err.Clear()
        FileOpen(fhandle, file_Ini, OpenMode.Input)
        ' If the ini exists but cannot be opened, the method returns with only the defaults in
        ' Config: the language stays 1, the user is not asked and nothing is saved.
        If Err.Number <> 0 Then Exit Sub
        'Einmal den Inhalt lesen in einen langen String lesen
        s = ""
        ' z collects the whole file as one string, with each line followed by "::". Because every
        ' line ends in "::", the end search in each lookup below always finds a terminator after
        ' the value.
        z = ""
        ' Lines are neither trimmed nor split at "=" here, so key matching below works on the raw
        ' text, including any blanks before a key.
        Do While Not EOF(fhandle)
            s = LineInput(fhandle)
            ' For example, a file with the lines timeout=30 and proxyport=8080 yields z =
            ' "timeout=30::proxyport=8080::". A value that itself contains "::" is cut at that
            ' point by the lookups.
            z = z & s & "::"
        Loop
        ' A read error during the loop closes the file and returns before any key is parsed, so
        ' Config keeps all defaults and save_Configfile is not called.
        If Err.Number <> 0 Then
            FileClose(fhandle)
            Exit Sub
        End If

        '        @@@@@@@@@ config.exportwerte
        suchstring = "exportfile="
        ' Every lookup uses one pattern. p = InStr(1, z, key) finds the first occurrence of the
        ' key, start = p + Len(key) is the first character of the value, and the value length is
        ' InStr(start, z, "::") - start. For z = "timeout=30::proxyport=8080::" and key
        ' "proxyport=", p = 13 and start = 23, and the next "::" is at 27, so Mid returns the 4
        ' characters "8080". When p is 0 the assignment is skipped and the default stays.
        If InStr(1, z, suchstring) <> 0 Then Config.exportfile = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "exportall="
        ' Values assigned without Trim or an explicit conversion, like exportall here, rely on
        ' implicit conversion to the field's type. Text that does not convert raises an error that
        ' Resume Next skips, so the field keeps its default.
        If InStr(1, z, suchstring) <> 0 Then Config.exportall = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "exporttype="
        If InStr(1, z, suchstring) <> 0 Then Config.exporttype = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "exportoverwrite="
        If InStr(1, z, suchstring) <> 0 Then Config.exportoverwrite = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "exportintraday="
        If InStr(1, z, suchstring) <> 0 Then Config.exportintraday = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "exportseparate="
        If InStr(1, z, suchstring) <> 0 Then Config.exportseparate = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "exportfrom="
        ' The keys exportfrom= and exportto= are lower case while the fields are exportFrom and
        ' exportTo. Only the key string matters for the lookup.
        If InStr(1, z, suchstring) <> 0 Then Config.exportFrom = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "exportto="
        If InStr(1, z, suchstring) <> 0 Then Config.exportTo = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))

        suchstring = "exportformat_quicken="
        ' Format templates are trimmed, so leading or trailing spaces around a template in the ini
        ' are lost while inner spaces and separators remain.
        If InStr(1, z, suchstring) <> 0 Then Config.exportformat_quicken = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "exportformat_custom1="
        If InStr(1, z, suchstring) <> 0 Then Config.exportformat_custom1 = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "exportformat_custom2="
        If InStr(1, z, suchstring) <> 0 Then Config.exportformat_custom2 = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "exportformat_custom3="
        If InStr(1, z, suchstring) <> 0 Then Config.exportformat_custom3 = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))

        suchstring = "exportheader_quicken="
        If InStr(1, z, suchstring) <> 0 Then Config.exportheader_quicken = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "exportheader_custom1="
        If InStr(1, z, suchstring) <> 0 Then Config.exportheader_custom1 = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "exportheader_custom2="
        If InStr(1, z, suchstring) <> 0 Then Config.exportheader_custom2 = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "exportheader_custom3="
        If InStr(1, z, suchstring) <> 0 Then Config.exportheader_custom3 = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))

        suchstring = "exportfooter_quicken="
        If InStr(1, z, suchstring) <> 0 Then Config.exportfooter_quicken = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "exportfooter_custom1="
        If InStr(1, z, suchstring) <> 0 Then Config.exportfooter_custom1 = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "exportfooter_custom2="
        If InStr(1, z, suchstring) <> 0 Then Config.exportfooter_custom2 = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "exportfooter_custom3="
        If InStr(1, z, suchstring) <> 0 Then Config.exportfooter_custom3 = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))

        suchstring = "exportexe_quicken="
        If InStr(1, z, suchstring) <> 0 Then Config.exportexe_quicken = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "exportexe_custom1="
        If InStr(1, z, suchstring) <> 0 Then Config.exportexe_custom1 = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "exportexe_custom2="
        If InStr(1, z, suchstring) <> 0 Then Config.exportexe_custom2 = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "exportexe_custom3="
        If InStr(1, z, suchstring) <> 0 Then Config.exportexe_custom3 = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))

        suchstring = "exportlaunch_quicken="
        ' CByte makes the conversion explicit. A value such as 300 overflows the Byte range,
        ' raises an error and leaves the default 0.
        If InStr(1, z, suchstring) <> 0 Then Config.exportlaunch_quicken = CByte(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "exportlaunch_custom1="
        If InStr(1, z, suchstring) <> 0 Then Config.exportlaunch_custom1 = CByte(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "exportlaunch_custom2="
        If InStr(1, z, suchstring) <> 0 Then Config.exportlaunch_custom2 = CByte(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "exportlaunch_custom3="
        If InStr(1, z, suchstring) <> 0 Then Config.exportlaunch_custom3 = CByte(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))

        suchstring = "exportlaunchParam_quicken="
        If InStr(1, z, suchstring) <> 0 Then Config.exportlaunchParam_quicken = CByte(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "exportlaunchParam_custom1="
        If InStr(1, z, suchstring) <> 0 Then Config.exportlaunchParam_custom1 = CByte(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "exportlaunchParam_custom2="
        If InStr(1, z, suchstring) <> 0 Then Config.exportlaunchParam_custom2 = CByte(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "exportlaunchParam_custom3="
        If InStr(1, z, suchstring) <> 0 Then Config.exportlaunchParam_custom3 = CByte(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))

        '        @@@@@@@@@ config.AutoUpdate
        suchstring = "autoupdate="
        ' "autoupdate=" does not collide with autoupdatetime=, autoupdatealllists= or
        ' autoupdate24=, because only in this key does the "=" follow "autoupdate" directly.
        If InStr(1, z, suchstring) <> 0 Then Config.AutoUpdate = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "autoupdatetime="
        ' CLng converts the interval explicitly, and a non-numeric entry fails and keeps 60.
        If InStr(1, z, suchstring) <> 0 Then Config.autoupdatetime = CLng(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "autoupdatealllists="
        If InStr(1, z, suchstring) <> 0 Then Config.autoupdatealllists = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "autoupdate24="
        If InStr(1, z, suchstring) <> 0 Then Config.autoupdate24 = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "autoupdatefrom="
        If InStr(1, z, suchstring) <> 0 Then Config.autoupdatefrom = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "autoupdateto="
        If InStr(1, z, suchstring) <> 0 Then Config.autoupdateto = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))

        'Zugangsdaten / Proxy
        '        @@@@@@ config.proxy
        suchstring = "useproxy="
        ' UseProxy receives the raw text after "useproxy=", so the text must convert to the
        ' field's type, as True and False do. Anything else keeps False.
        If InStr(1, z, suchstring) <> 0 Then Config.UseProxy = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "proxyname="
        If InStr(1, z, suchstring) <> 0 Then Config.ProxyName = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "proxyusername="
        If InStr(1, z, suchstring) <> 0 Then Config.ProxyUsername = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "proxypassword="
        If InStr(1, z, suchstring) <> 0 Then Config.ProxyPassword = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "proxyport="
        If InStr(1, z, suchstring) <> 0 Then Config.ProxyPort = CLng(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "timeout="
        ' "timeout=" is searched in the whole text, so it would also match inside a longer key
        ' ending in "timeout=". None of the keys read in this method end that way.
        If InStr(1, z, suchstring) <> 0 Then Config.timeout = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))

        'Update
        '        @@@@@@@@@ config.Update
        suchstring = "::intraday="
        ' The key starts with "::" so that the search passes over "exportintraday=", which also
        ' contains "intraday="; the leading separator anchors the match to the start of a line. As
        ' a result this key is found only when it is not on the first line of the file, because
        ' nothing precedes the first line in z.
        If InStr(1, z, suchstring) <> 0 Then Config.Intraday = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "stoploss="
        If InStr(1, z, suchstring) <> 0 Then Config.stoploss = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "exportafterupdate="
        If InStr(1, z, suchstring) <> 0 Then Config.exportafterupdate = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "Vola_days="
        If InStr(1, z, suchstring) <> 0 Then Config.Vola_days = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))

        'Einstellungen / Email
        '        @@@@@@@@@ config.email
        suchstring = "smtp_host="
        ' Host, user name, password and addresses are trimmed. The numeric mail flags and schedule
        ' values below are assigned untrimmed and converted implicitly.
        If InStr(1, z, suchstring) <> 0 Then Config.smtp_host = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "smtp_authentication="
        If InStr(1, z, suchstring) <> 0 Then Config.smtp_authentication = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "smtp_pophost="
        If InStr(1, z, suchstring) <> 0 Then Config.smtp_pophost = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))

        suchstring = "smtp_username="
        If InStr(1, z, suchstring) <> 0 Then Config.smtp_username = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "smtp_password="
        If InStr(1, z, suchstring) <> 0 Then Config.smtp_password = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "smtp_from="
        If InStr(1, z, suchstring) <> 0 Then Config.smtp_from = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "smtp_to="
        If InStr(1, z, suchstring) <> 0 Then Config.smtp_to = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))

        suchstring = "smtp_slsb="
        If InStr(1, z, suchstring) <> 0 Then Config.smtp_slsb = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "smtp_list="
        If InStr(1, z, suchstring) <> 0 Then Config.smtp_list = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "smtp_scheduled_list="
        If InStr(1, z, suchstring) <> 0 Then Config.smtp_scheduled_list = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "smtp_scheduled_0="
        If InStr(1, z, suchstring) <> 0 Then Config.smtp_scheduled_0 = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "smtp_scheduled_1="
        If InStr(1, z, suchstring) <> 0 Then Config.smtp_scheduled_1 = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "smtp_scheduled_2="
        If InStr(1, z, suchstring) <> 0 Then Config.smtp_scheduled_2 = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "smtp_scheduled_3="
        If InStr(1, z, suchstring) <> 0 Then Config.smtp_scheduled_3 = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "smtp_time="
        ' "smtp_time=" is distinct from smtp_time0= through smtp_time3= because its "=" follows
        ' "time" directly, so each of the five lookups hits its own line.
        If InStr(1, z, suchstring) <> 0 Then Config.smtp_time = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "smtp_time0="
        If InStr(1, z, suchstring) <> 0 Then Config.smtp_time0 = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "smtp_time1="
        If InStr(1, z, suchstring) <> 0 Then Config.smtp_time1 = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "smtp_time2="
        If InStr(1, z, suchstring) <> 0 Then Config.smtp_time2 = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "smtp_time3="
        If InStr(1, z, suchstring) <> 0 Then Config.smtp_time3 = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "smtp_html="
        If InStr(1, z, suchstring) <> 0 Then Config.smtp_html = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))

        'Tickernachrichten
        '        @@@@@@@ config.tickernews
        For i = 0 To 4
            ' Each ticker key carries its index in brackets; for example, i = 2 gives
            ' "ticker(2)=", "ticker_url(2)=" and "ticker_color(2)=". "ticker(" cannot match the
            ' url or color keys, because those continue with "_" instead of "(". i is reused here
            ' after holding the Dir$ length.
            suchstring = "ticker(" & i & ")="
            If InStr(1, z, suchstring) <> 0 Then Config.Ticker(i) = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
            suchstring = "ticker_url(" & i & ")="
            If InStr(1, z, suchstring) <> 0 Then Config.Ticker_url(i) = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
            suchstring = "ticker_color(" & i & ")="
            ' Colours are stored as one integer packing alpha, red, green and blue. CInt parses it
            ' and Color.FromArgb unpacks it, so an opaque colour has a negative stored value, and
            ' text outside Int32 range fails and keeps the previous value.
            If InStr(1, z, suchstring) <> 0 Then Config.Ticker_Color(i) = Color.FromArgb(CInt(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))))
        Next

        'Sprache
        '@@@@@@ config.Language
        suchstring = "language="
        ' Unlike the other lookups, this one has an Else: a file that lacks language= prompts the
        ' user through Start.Ask_for_Language() during load. The answer is then included in the
        ' save_Configfile call at the end.
        If InStr(1, z, suchstring) <> 0 Then Config.Language = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))) Else Config.Language = Start.Ask_for_Language() 'Language setzen

        'Optionen
        '@@@@@@@ config.showhidden
        suchstring = "ShowHidden="
        If InStr(1, z, suchstring) <> 0 Then Config.ShowHidden = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        '@@@@@@@ config.spectax
        suchstring = "SpecTax="
        If InStr(1, z, suchstring) <> 0 Then Config.Spectax = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        '@@@@@@@ config.keyclick
        suchstring = "resultclick="
        If InStr(1, z, suchstring) <> 0 Then Config.ResultClick = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        '@@@@@@@ config.keyclick
        suchstring = "keyclick="
        If InStr(1, z, suchstring) <> 0 Then Config.KeyClick = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        '@@@@@@@ config.showfilter
        suchstring = "showfilter="
        If InStr(1, z, suchstring) <> 0 Then Config.ShowFilter = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        '@@@@@@@ config.autosize
        suchstring = "autosize="
        If InStr(1, z, suchstring) <> 0 Then Config.AutoSize = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        '@@@@@@@ config.skin 
        suchstring = "skin="
        ' Skin is trimmed, so a stored name such as the default "Money Twins" keeps its inner
        ' space but loses surrounding blanks.
        If InStr(1, z, suchstring) <> 0 Then Config.Skin = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))

        'Importwerte:
        '@@@@@@@ config.import
        suchstring = "importfile="
        If InStr(1, z, suchstring) <> 0 Then Config.importfile = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))

        suchstring = "importtype="
        If InStr(1, z, suchstring) <> 0 Then Config.importtype = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "importformat0="
        If InStr(1, z, suchstring) <> 0 Then Config.importformat0 = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "importformat1="
        If InStr(1, z, suchstring) <> 0 Then Config.importformat1 = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "importformat2="
        If InStr(1, z, suchstring) <> 0 Then Config.importformat2 = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "importformat3="
        If InStr(1, z, suchstring) <> 0 Then Config.importformat3 = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))

        suchstring = "importheader0="
        ' The import header and footer counts use CByte like the export launch settings. The keys
        ' are lower case (importheader0=) while the fields are importHeader0 and so on.
        If InStr(1, z, suchstring) <> 0 Then Config.importHeader0 = CByte(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "importheader1="
        If InStr(1, z, suchstring) <> 0 Then Config.importHeader1 = CByte(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "importheader2="
        If InStr(1, z, suchstring) <> 0 Then Config.importHeader2 = CByte(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "importheader3="
        If InStr(1, z, suchstring) <> 0 Then Config.importHeader3 = CByte(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "importfooter0="
        If InStr(1, z, suchstring) <> 0 Then Config.importFooter0 = CByte(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "importfooter1="
        If InStr(1, z, suchstring) <> 0 Then Config.importFooter1 = CByte(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "importfooter2="
        If InStr(1, z, suchstring) <> 0 Then Config.importFooter2 = CByte(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "importfooter3="
        If InStr(1, z, suchstring) <> 0 Then Config.importFooter3 = CByte(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))

        'Portfolio-Ansicht
        '        @@@@@@@@@ config.portfolio
        suchstring = "bgcolor_plus="
        ' Background colours use the same packed-integer format as the ticker colours, and a
        ' stored value that does not convert leaves the RGB default set at the top of the method.
        If InStr(1, z, suchstring) <> 0 Then Config.BGcolor_plus = Color.FromArgb(CInt(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))))
        suchstring = "bgcolor_pluslight="
        If InStr(1, z, suchstring) <> 0 Then Config.BGcolor_pluslight = Color.FromArgb(CInt(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))))
        suchstring = "bgcolor_null="
        If InStr(1, z, suchstring) <> 0 Then Config.BGcolor_null = Color.FromArgb(CInt(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))))
        suchstring = "bgcolor_minuslight="
        If InStr(1, z, suchstring) <> 0 Then Config.BGcolor_minuslight = Color.FromArgb(CInt(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))))
        suchstring = "bgcolor_minus="
        If InStr(1, z, suchstring) <> 0 Then Config.BGcolor_minus = Color.FromArgb(CInt(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))))

        suchstring = "fgcolor_plus="
        If InStr(1, z, suchstring) <> 0 Then Config.FGcolor_plus = Color.FromArgb(CInt(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))))
        suchstring = "fgcolor_minus="
        If InStr(1, z, suchstring) <> 0 Then Config.FGcolor_minus = Color.FromArgb(CInt(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))))
        suchstring = "fgcolor_on="
        If InStr(1, z, suchstring) <> 0 Then Config.FGcolor_on = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "xth="
        If InStr(1, z, suchstring) <> 0 Then Config.X = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))

        'Datenbank
        '    @@@@@@@@@ config.history
        suchstring = "lastserverupdate="
        If InStr(1, z, suchstring) <> 0 Then Config.LastServerUpdate = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "serverupdate="
        If InStr(1, z, suchstring) <> 0 Then Config.ServerUpdate = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))

        'Ticker
        suchstring = "tickerspeed="
        ' TickerSpeed and TickerReload get no default in this method. If their keys are missing
        ' they keep whatever value they held before the call, and the checks after FileClose then
        ' raise anything below 1 to 1.
        If InStr(1, z, suchstring) <> 0 Then Config.TickerSpeed = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "tickerreload="
        If InStr(1, z, suchstring) <> 0 Then Config.TickerReload = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))

        ' Closing here does not end parsing. All lookups work on the in-memory string z, so the
        ' window, chart, backup and ticker keys below are still read after the handle is released.
        FileClose(fhandle)
        'reset Tickergeschwindigkeit und reload
        If Config.TickerSpeed < 1 Then Config.TickerSpeed = 1
        ' Both ticker values are clamped to a minimum of 1, so a stored 0 or a negative value
        ' becomes 1. There is no upper bound.
        If Config.TickerReload < 1 Then Config.TickerReload = 1
        'Window-Status
        '        @@@@@@@@ config.window Werte auslesen
        suchstring = "windowstate="
        ' windowstate is assigned from text through implicit conversion to the field's type, and a
        ' conversion failure keeps FormWindowState.Normal.
        If InStr(1, z, suchstring) <> 0 Then Config.WindowState = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "windowleft="
        ' Window position and size are taken as stored without range checks, so a saved position
        ' is loaded unchanged whatever the current screen layout is.
        If InStr(1, z, suchstring) <> 0 Then Config.WindowLeft = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "windowtop="
        If InStr(1, z, suchstring) <> 0 Then Config.WindowTop = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "windowwidth="
        If InStr(1, z, suchstring) <> 0 Then Config.WindowWidth = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "windowheight="
        If InStr(1, z, suchstring) <> 0 Then Config.WindowHeight = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))

        'Portfolio
        suchstring = "portfolio="
        If InStr(1, z, suchstring) <> 0 Then Config.Portfolio = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))

        'Chart
        '@@@@@@@@@ chart_momentum
        suchstring = "chart_volume="
        If InStr(1, z, suchstring) <> 0 Then Config.Chart_Volume = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        '@@@@@@@@@ chart_movingaverage
        suchstring = "chart_ma5="
        If InStr(1, z, suchstring) <> 0 Then Config.Chart_MA5 = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "chart_ma38="
        If InStr(1, z, suchstring) <> 0 Then Config.Chart_MA38 = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "chart_ma90="
        If InStr(1, z, suchstring) <> 0 Then Config.Chart_MA90 = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "chart_ma200="
        If InStr(1, z, suchstring) <> 0 Then Config.Chart_MA200 = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        ' The period keys end in "_days=", so "chart_ma5=" cannot match inside "chart_ma5_days=",
        ' and the same holds the other way round.
        suchstring = "chart_ma5_days="
        If InStr(1, z, suchstring) <> 0 Then Config.Chart_MA5_Days = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "chart_ma38_days="
        If InStr(1, z, suchstring) <> 0 Then Config.Chart_MA38_Days = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "chart_ma90_days="
        If InStr(1, z, suchstring) <> 0 Then Config.Chart_MA90_Days = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "chart_ma200_days="
        If InStr(1, z, suchstring) <> 0 Then Config.Chart_MA200_Days = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        '@@@@@@@@@
        suchstring = "chart_trans="
        If InStr(1, z, suchstring) <> 0 Then Config.Chart_Trans = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        '@@@@@@@@@
        suchstring = "chart_range="
        ' chart_range= and chart_range2= are kept apart by where the "=" falls, in the same way as
        ' the smtp_time keys.
        If InStr(1, z, suchstring) <> 0 Then Config.Chart_Range = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "chart_range2="
        If InStr(1, z, suchstring) <> 0 Then Config.Chart_Range2 = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "diagram="
        If InStr(1, z, suchstring) <> 0 Then Config.Diagram = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        '@@@@@@@@@
        suchstring = "chart_start="
        ' When present, the saved Chart_Start and Chart_End replace the rolling one-year default
        ' with a fixed range.
        If InStr(1, z, suchstring) <> 0 Then Config.Chart_Start = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "chart_end="
        If InStr(1, z, suchstring) <> 0 Then Config.Chart_End = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "chart_momentum="
        If InStr(1, z, suchstring) <> 0 Then Config.Chart_Momentum = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        ' chart_bb_days= and chart_bb_factor= both begin with "chart_bb" but not with "chart_bb=",
        ' so this flag lookup cannot land on them.
        suchstring = "chart_bb="
        If InStr(1, z, suchstring) <> 0 Then Config.Chart_BB = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "chart_bb_days="
        If InStr(1, z, suchstring) <> 0 Then Config.Chart_BB_Days = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "chart_bb_factor="
        If InStr(1, z, suchstring) <> 0 Then Config.Chart_BB_Factor = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "chart_slsb="
        If InStr(1, z, suchstring) <> 0 Then Config.Chart_slsb = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "chart_aroon="
        If InStr(1, z, suchstring) <> 0 Then Config.Chart_Aroon = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))

        suchstring = "chart_type="
        If InStr(1, z, suchstring) <> 0 Then Config.Chart_Type = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "chart_width="
        ' Stored chart sizes replace the screen-relative defaults and are not checked against the
        ' current screen size.
        If InStr(1, z, suchstring) <> 0 Then Config.Chart_Width = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "chart_height="
        If InStr(1, z, suchstring) <> 0 Then Config.Chart_Height = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "chart_left="
        If InStr(1, z, suchstring) <> 0 Then Config.Chart_Left = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "chart_top="
        If InStr(1, z, suchstring) <> 0 Then Config.Chart_Top = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "chart_linear="
        If InStr(1, z, suchstring) <> 0 Then Config.Chart_Linear = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        'Internet-Banking
        suchstring = "bank="
        If InStr(1, z, suchstring) <> 0 Then Config.Bank = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        'Backup
        suchstring = "backup_directory="
        ' The backup directory is trimmed, and its path is not checked for existence here.
        If InStr(1, z, suchstring) <> 0 Then Config.Backup_Directory = Trim(Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring))))
        suchstring = "backup_frequency="
        If InStr(1, z, suchstring) <> 0 Then Config.Backup_Frequency = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "backup_last="
        ' backup_last is assigned untrimmed through implicit conversion, so if it does not
        ' convert, the early default date stays.
        If InStr(1, z, suchstring) <> 0 Then Config.Backup_Last = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        'RSS
        suchstring = "rss_enabled="
        If InStr(1, z, suchstring) <> 0 Then Config.RSS_Enabled = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        'Ticker
        suchstring = "ticker_on="
        If InStr(1, z, suchstring) <> 0 Then Config.Ticker_on = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))
        suchstring = "ticker_displaytime="
        If InStr(1, z, suchstring) <> 0 Then Config.Ticker_DisplayTime = Mid(z, InStr(1, z, suchstring) + Len(suchstring), InStr(InStr(1, z, suchstring) + Len(suchstring), z, "::") - (InStr(1, z, suchstring) + Len(suchstring)))

        ' save_Configfile runs after every load that reaches this point. The merged state is
        ' handed to it each time: file values, defaults for keys the file lacks, and any language
        ' chosen because language= was missing.
        save_Configfile()

    End Sub

End Module
