Imports ICSharpCode.SharpZipLib.Zip

Public Class yashuzip
    '解压 zip 到指定文件夹，已有文件被替换
    Public Shared Sub FastExtractZip(ByVal zipfile As String, ByVal targetdir As String, ByVal filter As String, ByVal events As FastZipEvents)
        ' events carries the caller's FastZipEvents callbacks, such as per-file progress and
        ' failures, into this extraction.
        Dim fz As New FastZip(events)
        fz.ExtractZip(zipfile, targetdir, filter)
    End Sub
End Class
