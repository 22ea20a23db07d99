' Registers sample file types for 001_TypyPlikow through Mono's registry API: under Mono,
' Microsoft.Win32.Registry is Mono's own registry, which starts empty. Run it once before the
' program's first start.
Module Rejestr

    Sub Main()
        Dim klasy = Registry.ClassesRoot
        ' A type with a description and an open command.
        klasy.CreateSubKey(".txt").SetValue("", "txtfile")
        klasy.CreateSubKey("txtfile").SetValue("", "Dokument tekstowy")
        klasy.CreateSubKey("txtfile\shell\open\command").SetValue("", "gedit ""%1""")
        ' A type whose default verb is another one than open.
        klasy.CreateSubKey(".html").SetValue("", "htmlfile")
        klasy.CreateSubKey("htmlfile").SetValue("", "Strona HTML")
        klasy.CreateSubKey("htmlfile\shell").SetValue("", "edit")
        klasy.CreateSubKey("htmlfile\shell\edit\command").SetValue("", "mousepad ""%1""")
        ' A type with no description and no command.
        klasy.CreateSubKey(".log").SetValue("", "logfile")
        klasy.CreateSubKey("logfile")
        ' A type with no key of its own.
        klasy.CreateSubKey(".xyz").SetValue("", "xyzfile")
        ' An extension without a default value: left out of the list.
        klasy.CreateSubKey(".bak")
        ' The user's own choice for .txt.
        Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\FileExts\.txt").SetValue("Application", "kate")
        Console.WriteLine("Zarejestrowano: .txt, .html, .log, .xyz, .bak")
    End Sub
End Module
