' Stand-in: lays out the lab's side for the local stand-in servers (made-up data, no real lab data).
' Usage: LabData <root>  ->  <root>\data (database files), <root>\ftp (FTP tree), <root>\web (web files)
Imports System.IO

Module Program
    Function Main(args As String()) As Integer
        Dim root As String = Path.GetFullPath(If(args.Length > 0, args(0), "lab"))
        For Each d In {"data", "ftp", "web"}
            Directory.CreateDirectory(Path.Combine(root, d))
        Next
        DataFiles.Write(Path.Combine(root, "data"), Path.Combine(root, "web"))
        FtpTree.Write(Path.Combine(root, "ftp"), Path.Combine(root, "data"))
        WebTree.Write(Path.Combine(root, "web"))
        Return 0
    End Function
End Module
