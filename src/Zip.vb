' Builds zip archives in memory and unpacks zip files to disk. The shared compress overloads name
' the streams and pass them to one core routine, which returns the archive bytes. The shared
' decompress overloads open a zip file and send each entry through an extraction routine that
' writes it only inside the target folder. An instance instead queues JSON entries and, in one
' final call, writes them with a password and returns the bytes; after that call its streams are
' closed.
Imports System.Web
Imports System.Web.HttpContext
Imports Telerik.Reporting.Processing
Imports System.IO
Imports System.Web.UI

Public Class Zip
    Dim ms As MemoryStream
    Dim zipNewFile As ICSharpCode.SharpZipLib.Zip.ZipOutputStream
    ''' <summary>
    ''' Entries waiting for RetornaZipComPassWord, each paired with its UTF-8 bytes, kept in the
    ''' order they were added.
    ''' </summary>
    Dim entradas As New List(Of KeyValuePair(Of ICSharpCode.SharpZipLib.Zip.ZipEntry, Byte()))

    Public Shared Function CompressStreamsToByteArray(mStream As Stream, fileExtension As String) As Byte()

        ' A single stream is always named "pag_1" plus the extension, for example "pag_1.pdf".
        Return CompressStreamsToByteArray(New Stream() {mStream}.ToList(), {"pag_1" + fileExtension}.ToList())


    End Function

    Public Shared Function CompressStreamsToByteArray(mStreams As List(Of Stream), fileExtension As String) As Byte()

        Dim fileNames As New List(Of [String])()
        ' Names are numbered from 1, so three streams with ".png" become pag_1.png, pag_2.png and
        ' pag_3.png.
        For count As Integer = 1 To mStreams.Count
            fileNames.Add("pag_" & count & fileExtension)
        Next

        Return CompressStreamsToByteArray(mStreams, fileNames)

    End Function

    Public Shared Function CompressStreamsToByteArray(mStreams As List(Of Stream), fileNames As List(Of [String])) As Byte()

        ' Extra names are allowed and ignored; fewer names than streams would make the loop index
        ' past the name list.
        If fileNames.Count() < mStreams.Count() Then
            Throw New Exception("Faltam nomes de ficheiro para o arquivo zipado a criar.")
        End If

        Using ms As New MemoryStream()
            Using zipStream As New ICSharpCode.SharpZipLib.Zip.ZipOutputStream(ms)

                For counter As Integer = 0 To mStreams.Count() - 1
                    ' get the stream and convert it into a byte array
                    Dim mStream As Stream = mStreams(counter)
                    Dim byteArray As Byte() = mStream.AsByteArray()

                    ' get the filename and create a new entry in the Zipfile based on it
                    Dim filename = fileNames(counter)
                    Dim compressedFile As New ICSharpCode.SharpZipLib.Zip.ZipEntry(filename)

                    ' put the new file into the zip file
                    zipStream.PutNextEntry(compressedFile)
                    zipStream.Write(byteArray, 0, byteArray.Length)
                    zipStream.CloseEntry()
                Next

                zipStream.Finish()
                zipStream.Close()
                ms.Close()

                ' MemoryStream.ToArray still returns the contents after the stream is closed, so
                ' the bytes survive the Close calls above.
                Return ms.ToArray()
            End Using
        End Using
    End Function

    Public Shared Sub DeCompress(zipFilePath As String, targetPath As String, password As String)
        ' The Finally below closes the zip file even if an entry fails to extract.
        Dim zipFile As New ICSharpCode.SharpZipLib.Zip.ZipFile(zipFilePath)
        Try
            If Not String.IsNullOrEmpty(password) Then
                zipFile.Password = password
            End If

            For Each entry As ICSharpCode.SharpZipLib.Zip.ZipEntry In zipFile
                Using mStream = zipFile.GetInputStream(entry)
                    ExtractFile(mStream, entry, targetPath)
                End Using
            Next

        Finally
            zipFile.Close()
        End Try
    End Sub

    Public Shared Sub DeCompress(zipFilePath As String, targetPath As String)
        DeCompress(zipFilePath, targetPath, "")
    End Sub

    Public Shared Sub DeCompress(zipFilePath As String)
        ' With an empty target path, entries are resolved against the current directory.
        DeCompress(zipFilePath, "", "")
    End Sub

    Private Shared Sub ExtractFile(inputStream As Stream, theEntry As ICSharpCode.SharpZipLib.Zip.ZipEntry, targetDir As String)
        Dim entryFileName = ""

        ' A simple test for a rooted path inside a zipfile entry.
        If Path.IsPathRooted(theEntry.Name) Then
            ' Extract the path root
            Dim rootedFile As String = Path.GetPathRoot(theEntry.Name)

            ' Strip the base rooting
            rootedFile = theEntry.Name.Substring(rootedFile.Length)

            ' Strip the basename of the rooted name to get the 
            ' target path.
            entryFileName = Path.Combine(Path.GetDirectoryName(rootedFile), Path.GetFileName(theEntry.Name))
        Else
            entryFileName = theEntry.Name
        End If

        ' produce the final target 
        Dim targetfile As String = Path.Combine(targetDir, entryFileName)

        ' the final target must stay inside the target folder
        Dim baseDir As String = Path.GetFullPath(If(String.IsNullOrEmpty(targetDir), ".", targetDir))
        ' The trailing separator stops a sibling folder such as "out2" from passing a prefix check
        ' against "out".
        If Not baseDir.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
            baseDir &= Path.DirectorySeparatorChar
        End If
        Dim fullTargetFile As String = Path.GetFullPath(targetfile)
        ' For example, with target "out" an entry "..\x.txt" resolves beside "out", not inside it,
        ' and is rejected. A path equal to the folder itself is also accepted.
        If Not fullTargetFile.StartsWith(baseDir, StringComparison.OrdinalIgnoreCase) AndAlso
           Not String.Equals(fullTargetFile & Path.DirectorySeparatorChar, baseDir, StringComparison.OrdinalIgnoreCase) Then
            Throw New Exception("A entrada do arquivo zipado fica fora da pasta de destino: " & theEntry.Name)
        End If

        Dim targetPath As String = Path.GetDirectoryName(Path.GetFullPath(targetfile))
        If Not Directory.Exists(targetPath) Then
            Directory.CreateDirectory(targetPath)
        End If

        ' Directory entries such as "folder/" have no file name, so only their folder is created
        ' above.
        If (Not String.IsNullOrEmpty(entryFileName)) And (Path.GetFileName(entryFileName) <> "") Then
            Using fileStream As New FileStream(targetfile, FileMode.Create, FileAccess.Write)
                CopyStreams(inputStream, fileStream)
            End Using
        End If
    End Sub

    Private Shared Sub CopyStreams(source As Stream, destination As Stream)
        ' VB array bounds are inclusive, so this buffer holds 8193 bytes.
        Dim buffer As Byte() = New Byte(8192) {}
        Dim bytesRead As Integer

        While True
            bytesRead = source.Read(buffer, 0, buffer.Length)
            ' A Read of zero marks the end of the source; the destination is flushed once before
            ' returning.
            If bytesRead > 0 Then
                destination.Write(buffer, 0, bytesRead)
            Else
                destination.Flush()
                Return
            End If
        End While
    End Sub

    Sub New()
        ms = New MemoryStream()
        zipNewFile = New ICSharpCode.SharpZipLib.Zip.ZipOutputStream(ms)
        ' Level 9 asks SharpZipLib for the highest compression.
        zipNewFile.SetLevel(9)
    End Sub

    Public Sub AddAsJsonToZip(json As String, filename As String)
        If json Is Nothing Then
            ' A Nothing payload adds no entry at all, while an empty string still adds an empty
            ' file.
            Exit Sub
        End If

        Dim encoding = New System.Text.UTF8Encoding()
        ' UTF8Encoding keeps characters outside ASCII; ASCII text gives the same bytes.
        Dim fileAsByteArray As Byte() = encoding.GetBytes(json)

        Dim compressedFile As New ICSharpCode.SharpZipLib.Zip.ZipEntry(filename)

        ' Each entry is stamped with the local time at which it was queued, not the time it is
        ' written.
        compressedFile.DateTime = DateTime.Now

        ' The password only applies to entries written after it is set, so the entry is kept
        ' until RetornaZipComPassWord writes it.
        entradas.Add(New KeyValuePair(Of ICSharpCode.SharpZipLib.Zip.ZipEntry, Byte())(compressedFile, fileAsByteArray))
    End Sub

    Public Function RetornaZipComPassWord(PassWord As String) As Byte()

        ' add the password to the zip
        zipNewFile.Password = PassWord
        zipNewFile.IsStreamOwner = True ''' default is true

        ' Zip64 is forced on for every entry, whatever the data size.
        zipNewFile.UseZip64 = ICSharpCode.SharpZipLib.Zip.UseZip64.On

        ' put the new files into the zip stream
        For Each entrada In entradas
            zipNewFile.PutNextEntry(entrada.Key)
            zipNewFile.Write(entrada.Value, 0, entrada.Value.Length)
            zipNewFile.CloseEntry()
        Next
        zipNewFile.Finish()

        ' Closing finishes the archive and closes both streams, so an instance yields one archive
        ' and no entries can be added afterwards.
        zipNewFile.Close()
        ms.Close()

        Return ms.ToArray()
    End Function

End Class
