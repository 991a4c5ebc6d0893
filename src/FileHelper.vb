' Shared helpers for file paths and file contents: splitting paths, reading and writing bytes and
' text, counting lines, and reading size and write time. Almost every method runs under On Error
' Resume Next, so a failure shows up as a default result (Nothing, 0, False or the default Date)
' instead of an exception. ReadText uses Try and Catch and returns an empty string on failure.
' GetDirectoryName is built on GetFileName, and ReadLinesJoined only reads a path after IsFile has
' accepted it.
Imports System.IO
Imports System.Text


Friend NotInheritable Class FileHelper

#Region "Methods"

    '------------------------------------------------------------------------------
    ' Filesystem
    '------------------------------------------------------------------------------
    Friend Shared Sub DeleteFile(ByVal path As String)
        On Error Resume Next
        Dim file As New FileInfo(path)
        ' Errors such as a locked file or missing rights are dropped, so the call gives no sign of
        ' whether the file is gone.
        file.Delete()
    End Sub

    Friend Shared Function EnsureDirectory(ByVal path As String, ByVal create As Boolean) As Boolean
        On Error Resume Next
        If path.Trim() = String.Empty Then Return False

        If Directory.Exists(path) Then
            Return True
        End If

        If create = True Then
            Directory.CreateDirectory(path)
        End If

        ' Reached only when the directory did not exist beforehand, so the result is False even
        ' after CreateDirectory succeeds; True means the directory was already there.
        Return False
    End Function

    Friend Shared Function GetExtension(ByVal path As String, ByVal lowerCase As Boolean) As String
        On Error Resume Next
        If lowerCase = True Then
            ' The extension starts after the first match of the looked-up separator, not the last.
            ' If there is no match, IndexOf gives -1 and the whole path is returned.
            Return path.Substring(path.IndexOf(StringLookup.GetString(1323634903)) + 1, path.Length - (path.IndexOf(StringLookup.GetString(1323634903)) + 1)).ToLower()
        Else
            Return path.Substring(path.IndexOf(StringLookup.GetString(1323634903)) + 1, path.Length - (path.IndexOf(StringLookup.GetString(1323634903)) + 1))
        End If
    End Function

    Friend Shared Function GetFileName(ByVal path As String) As String
        On Error Resume Next
        If path.Trim() = String.Empty Then Return String.Empty

        ' Only backslashes split the path: C:\data\report.txt gives report.txt, and a path ending
        ' in a backslash gives an empty string.
        Dim dataSplit As String() = path.Split(New [Char]() {"\"c})

        Return dataSplit(dataSplit.Count() - 1)
    End Function

    Friend Shared Function GetDirectoryName(ByVal path As String) As String
        On Error Resume Next
        If path.Trim() = String.Empty Then Return String.Empty

        Return path.Substring(0, path.Length - GetFileName(path).Length)
    End Function

    Friend Shared Sub WriteBytes(ByVal path As String, ByVal data As Byte())
        On Error Resume Next
        File.WriteAllBytes(path, data)
    End Sub

    Friend Shared Function ReadBytes(ByVal path As String) As Byte()
        On Error Resume Next
        ' On failure the function ends without a value, so callers get Nothing instead of an
        ' exception.
        Return File.ReadAllBytes(path)
    End Function

    Friend Shared Function IsFile(ByVal path As String) As Boolean
        On Error Resume Next
        ' A missing path makes GetAttr raise an error, and Resume Next then leaves the function
        ' with its default False.
        Return (GetAttr(path) And FileAttribute.Directory) = 0
    End Function

    Friend Shared Function WriteText(ByVal path As String, ByRef storage As String) As Boolean
        On Error Resume Next
        ' Open the file for output.
        Dim fileNumber As Integer = FreeFile()
        ' OpenMode.Output creates the file or empties an existing one, so any earlier contents are
        ' replaced.
        FileOpen(fileNumber, path, OpenMode.Output)

        ' Lets the form handle pending messages while the file is still open.
        Application.DoEvents()

        ' Now write a line to the open file.
        PrintLine(fileNumber, storage)
        ' Closing flushes what PrintLine wrote, which includes a line break after storage.
        FileClose(fileNumber)
        ' A failed step leaves its error in Err, so True means the text was written.
        Return Err.Number = 0
    End Function

#Region "Read whole file"

    Friend Shared Function ReadText(ByVal path As String) As String
        Dim contents As String
        Dim returnDataStore As String = String.Empty

        Try
            ' Any failure to open or read, such as a missing file, jumps to the Catch and leaves
            ' the empty string as the result.
            Dim reader As New StreamReader(path)
            contents = reader.ReadToEnd()
            reader.Close()

            returnDataStore = contents
        Catch ex As Exception

        End Try

        Return returnDataStore
    End Function

#End Region

#Region "Read per line"

    ''' <summary>
    ''' Lines are joined with separator in place of the file's own line breaks. A path that is not a
    ''' file returns Nothing.
    ''' </summary>
    Friend Shared Function ReadLinesJoined(ByRef path As String, ByVal separator As String) As String
        On Error Resume Next

        If IsFile(path) = True Then
            Dim fileStructure As FileInfo = My.Computer.FileSystem.GetFileInfo(path)

            Dim lngth As Integer = CInt(fileStructure.Length)
            Dim fileNumber As Integer = FreeFile()
            ' The byte length only sets the builder's starting capacity, and the builder grows if
            ' the text needs more.
            Dim storage As New StringBuilder(lngth)

            FileOpen(fileNumber, path, OpenMode.Input)
            ' The first line goes in before the loop so the separator only lands between lines:
            ' lines a and b with separator ; give a;b.
            storage.Append(LineInput(fileNumber))

            Do While Not EOF(fileNumber)
                storage.Append(separator)

                storage.Append(LineInput(fileNumber))
                Application.DoEvents()
            Loop

            FileClose(fileNumber)

            Return storage.ToString()
        Else

        End If
    End Function

#End Region

    Friend Shared Function CountLines(ByVal path As String) As Integer
        On Error Resume Next

        Dim lineCount As Integer

        ' FileShare.Read lets other processes keep reading the file while it is being counted.
        Dim stream As New FileStream(path, FileMode.Open, FileAccess.Read, FileShare.Read)
        Dim MyReader As New StreamReader(stream)

        ' A last line without a line break still counts, and an empty file gives 0, as does a file
        ' that cannot be opened.
        Do While MyReader IsNot Nothing AndAlso Not MyReader.ReadLine() Is Nothing
            lineCount += 1
        Loop

        stream.Close()
        Return lineCount
    End Function

    Friend Shared Function GetFileSize(ByVal path As String) As Integer
        On Error Resume Next

        Dim size As Integer

        Dim fileStructure As FileInfo = My.Computer.FileSystem.GetFileInfo(path)
        ' CInt overflows for files larger than Integer.MaxValue bytes, and that error, like a
        ' missing file, leaves size at 0.
        size = CInt(fileStructure.Length)

        Return size
    End Function

    Friend Shared Function GetLastWriteTime(ByVal path As String) As Date
        On Error Resume Next

        Dim lastWrite As Date

        Dim fileStructure As FileInfo = My.Computer.FileSystem.GetFileInfo(path)
        ' Any error here leaves lastWrite at the default Date value instead of raising.
        lastWrite = fileStructure.LastWriteTime

        Return lastWrite
    End Function

#End Region

End Class
