' Stand-in for the 7-Zip self-extractor that the installer writes as locals.exe. It carries the
' rest of GarroTor's build output, a zip that its build embeds, and run with -y (yes to every
' question) extracts it into its own folder, replacing what is there.
Imports System.IO.Compression
Imports System.Reflection

Module Locals

    Function Main(ByVal args() As String) As Integer
        If Not args.Contains("-y") Then
            Console.WriteLine("Usage: locals -y")
            Return 1
        End If
        ' Its own folder: the installer names it with a backslash, on which Linux does not split. A
        ' path that starts with a backslash is from the root, but Mono puts the working folder before it.
        Dim location As String = Assembly.GetExecutingAssembly().Location
        If location.Contains("/\") Then location = location.Substring(location.IndexOf("/\") + 1)
        Dim folder As String = Path.GetDirectoryName(location.Replace("\"c, Path.DirectorySeparatorChar))
        Using archive As New ZipArchive(Assembly.GetExecutingAssembly().GetManifestResourceStream("GarroTor.zip"))
            For Each entry As ZipArchiveEntry In archive.Entries
                entry.ExtractToFile(Path.Combine(folder, entry.FullName), True)
            Next
        End Using
        Return 0
    End Function
End Module
