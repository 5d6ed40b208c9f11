Module Declarer
    ' The folder the program started from. A start path ending in "Debug" makes handlers raise
    ' their errors instead of skipping them.
    Public startPath As String = Application.StartupPath
    ' Empty until a license key is verified.
    Public licenseType As String = String.Empty
End Module
