' Example host: does the part of the host program, which is not to be had here. It hands the
' plug-in a Word (the stand-in in stubs/Word) and the function named on the command line.
Module Host
    Sub Main(ByVal args() As String)
        Dim oPlugin As PluginAPI.IPlugin = New AllgFnkt_Plugin.Plugin()
        Console.WriteLine(oPlugin.PluginName)
        oPlugin.Start(New Microsoft.Office.Interop.Word.Application(), args(0), Nothing)
        Console.WriteLine(oPlugin.ErrorCode)
        Console.WriteLine(oPlugin.ErrorMessage)
    End Sub
End Module
