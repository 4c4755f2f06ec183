' Stand-in for xdg-open, which opens an address in the default browser: it writes the address it
' was given to standard output and opens nothing, so no network call is made.

Module XdgOpen
    Sub Main(ByVal args As String())
        Console.WriteLine("[xdg-open] address for the default browser: " & String.Join(" ", args))
    End Sub
End Module
