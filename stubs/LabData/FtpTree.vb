' Stand-in: lays out the lab FTP server's folder tree (served by stubs/ftp-server.sh) with made-up
' files: order upload folder, print DB, update file, log folders and one delivery for studio 123456.
Imports System
Imports System.Collections.Generic
Imports System.IO
Imports System.Text

Public Module FtpTree

    ''' <summary>Creates the FTP tree under ftpDir. dataDir is where DataFiles wrote db_print_new.mdb.</summary>
    Public Sub Write(ftpDir As String, dataDir As String)
        Dim upload = Path.Combine(ftpDir, "ntordrsw", "upload")              ' G_ftp_dir: orders land here
        Dim db = Path.Combine(ftpDir, "ntordrsw", "new", "db")               ' RemoteDir2: the print DB
        Dim verUp = Path.Combine(ftpDir, "ntordrsw", "new", "ver_up", "dalnolor") ' G_ftp_newver_dir
        Dim log = Path.Combine(ftpDir, "ntordrsw", "log")                    ' G_ftp_log_dir
        Dim studio = Path.Combine(ftpDir, "dwnld", "123456")                 ' deliveries of studio 123456
        Dim dlLog = Path.Combine(ftpDir, "dwnld", "log")                     ' download receipts
        For Each d In {upload, db, verUp, log, studio, dlLog}
            Directory.CreateDirectory(d)
        Next

        Dim printDb = Path.Combine(dataDir, "db_print_new.mdb")
        If File.Exists(printDb) Then File.Copy(printDb, Path.Combine(db, "db_print_new.mdb"), True)

        ' The update file: a placeholder, not a program.
        File.WriteAllText(Path.Combine(verUp, "setup.exe"),
                          "DALNOLOR update placeholder (stand-in lab server; not an installer)" & vbCrLf, Encoding.ASCII)

        ' One made-up delivery: a small zip with a note and a made-up print list.
        Dim entries As New List(Of KeyValuePair(Of String, Byte()))
        entries.Add(New KeyValuePair(Of String, Byte())("readme.txt",
            Encoding.UTF8.GetBytes("Made-up delivery for studio 123456 from the stand-in lab." & vbCrLf)))
        entries.Add(New KeyValuePair(Of String, Byte())("prints.csv",
            Encoding.UTF8.GetBytes("file,size,quantity" & vbCrLf & "IMG_0001.jpg,L,2" & vbCrLf & "IMG_0002.jpg,2L,1" & vbCrLf)))
        WriteStoredZip(Path.Combine(studio, "delivery_0001.zip"), entries, New DateTime(2024, 4, 1, 10, 0, 0))
    End Sub

    ''' <summary>Writes a zip whose entries are stored (not compressed).</summary>
    Private Sub WriteStoredZip(zipPath As String, entries As List(Of KeyValuePair(Of String, Byte())), stamp As DateTime)
        Dim dosTime = CUShort((stamp.Hour << 11) Or (stamp.Minute << 5) Or (stamp.Second \ 2))
        Dim dosDate = CUShort(((stamp.Year - 1980) << 9) Or (stamp.Month << 5) Or stamp.Day)
        Using fs As New FileStream(zipPath, FileMode.Create, FileAccess.Write), w As New BinaryWriter(fs)
            Dim offsets As New List(Of UInteger)
            Dim crcs As New List(Of UInteger)
            For Each e In entries
                Dim name = Encoding.ASCII.GetBytes(e.Key)
                Dim crc = Crc32(e.Value)
                offsets.Add(CUInt(fs.Position))
                crcs.Add(crc)
                w.Write(&H4034B50UI) : w.Write(CUShort(10)) : w.Write(CUShort(0)) : w.Write(CUShort(0))
                w.Write(dosTime) : w.Write(dosDate) : w.Write(crc)
                w.Write(CUInt(e.Value.Length)) : w.Write(CUInt(e.Value.Length))
                w.Write(CUShort(name.Length)) : w.Write(CUShort(0))
                w.Write(name) : w.Write(e.Value)
            Next
            Dim dirStart = CUInt(fs.Position)
            For i = 0 To entries.Count - 1
                Dim name = Encoding.ASCII.GetBytes(entries(i).Key)
                w.Write(&H2014B50UI) : w.Write(CUShort(20)) : w.Write(CUShort(10)) : w.Write(CUShort(0)) : w.Write(CUShort(0))
                w.Write(dosTime) : w.Write(dosDate) : w.Write(crcs(i))
                w.Write(CUInt(entries(i).Value.Length)) : w.Write(CUInt(entries(i).Value.Length))
                w.Write(CUShort(name.Length)) : w.Write(CUShort(0)) : w.Write(CUShort(0))
                w.Write(CUShort(0)) : w.Write(CUShort(0)) : w.Write(0UI) : w.Write(offsets(i))
                w.Write(name)
            Next
            Dim dirSize = CUInt(fs.Position) - dirStart
            w.Write(&H6054B50UI) : w.Write(CUShort(0)) : w.Write(CUShort(0))
            w.Write(CUShort(entries.Count)) : w.Write(CUShort(entries.Count))
            w.Write(dirSize) : w.Write(dirStart) : w.Write(CUShort(0))
        End Using
    End Sub

    Private Function Crc32(data As Byte()) As UInteger
        Dim crc As UInteger = &HFFFFFFFFUI
        For Each b In data
            crc = crc Xor b
            For k = 0 To 7
                If (crc And 1UI) <> 0 Then crc = (crc >> 1) Xor &HEDB88320UI Else crc >>= 1
            Next
        Next
        Return Not crc
    End Function

End Module
