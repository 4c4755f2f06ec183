' Stand-in for Windows' on-screen keyboard (osk), which Linux lacks: SynoLix's Keyboard Map (F12,
' Ctrl+K) starts "osk", and this one says on standard output that it was started.

Module Osk
    Sub Main()
        Console.WriteLine("[osk] on-screen keyboard stand-in started")
    End Sub
End Module
