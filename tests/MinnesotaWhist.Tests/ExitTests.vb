Imports System.Diagnostics

Public Class ExitTests

    ''' <summary>
    ''' Starts the program in its own Xvfb display, with the tests' HOME and sound stand-in, closes
    ''' the Register dialog and answers Yes to Play > Exit with the keyboard, as a player would
    ''' (xdotool types the keys). Mono's shutdown may fail after End, so only its ending counts.
    ''' </summary>
    <Fact>
    Public Sub ExitAnsweredYesEndsTheProgram()
        ' CodeBase is where the program was built, beside its config and libraries (Location is
        ' the runner's shadow copy).
        Dim Script = IO.Path.GetTempFileName()
        IO.File.WriteAllText(Script, "(xdotool search --sync --name 'Minnesota Whist Registration'; sleep 1; xdotool key Return; sleep 3; xdotool key ctrl+x; sleep 2; xdotool key Return) >/dev/null 2>&1 &" + vbLf +
                             "exec timeout 50 mono """ + New Uri(GetType(Global.MinnesotaWhist.Table).Assembly.CodeBase).LocalPath + """ >/dev/null 2>&1" + vbLf)
        Using Program = Process.Start(New ProcessStartInfo("xvfb-run", "-a sh " + Script) With {.UseShellExecute = False})
            Program.WaitForExit()
            ' timeout ends a program still running after 50 seconds with 124.
            Assert.NotEqual(124, Program.ExitCode)
        End Using
    End Sub

End Class
