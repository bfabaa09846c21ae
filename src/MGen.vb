' Formats dates as text, downloads a file and splits a path into folder, file name and extension.
' FileOrExtensionFromPath first strips the folder with NameFromPathAndFilename, so a dot in a
' folder name is never taken for an extension.
Option Explicit On
Module MGen
    Friend Function ZuluDate() As String
        ' T and Z are copied literally, so a local time is printed with a Z suffix and no time
        ' zone conversion.
        Return "yyyy-MM-ddTHH:mm:ss.fffZ"
    End Function
    Friend Function DisplayDateDefault() As String
        Return "dd MMM yyyy HH:mm:ss"
    End Function
    Friend Function CreateEndDateZ(ByVal DateToConvert As Date) As String
        ' DateValue drops the time of day, so a value at 14:10 becomes the same day at 23:59:59,
        ' the last whole second.
        Dim strDateWork As String = DateValue(DateToConvert) & " 23:59:59"
        Dim strDateZ As String = ""

        strDateZ = CDate(strDateWork).ToString(ZuluDate)

        Return strDateZ
    End Function

    Friend Function DownloadDataFile(ByVal FileURL As String, ByVal FileTarget As String) As Boolean
        Dim blnFileOK As Boolean = True
        Try
            ' Deleting first means a failed download leaves no earlier copy behind.
            If My.Computer.FileSystem.FileExists(FileTarget) Then
                My.Computer.FileSystem.DeleteFile(FileTarget)
            End If
            ' Any failure, such as a missing file on the server, throws and counts as failure.
            Using wcDownload As New System.Net.WebClient
                wcDownload.DownloadFile(FileURL, FileTarget)
            End Using
        Catch ex As Exception
            blnFileOK = False
        End Try

        Return blnFileOK
    End Function
    Friend Function FileOrExtensionFromPath(ByVal PathAndFileName As String, ByVal ExtractExtension As Boolean) As String
        Dim sOut As String = ""
        Dim iDot As Integer = 0
        Dim sFile As String = NameFromPathAndFilename(PathAndFileName, False)
        ' InStrRev is 1-based: for "report.tar.gz" it gives 11, yielding "report.tar" or "gz"
        ' without the dot.
        iDot = InStrRev(sFile, ".")
        If iDot > 0 Then
            If ExtractExtension = False Then
                sOut = sFile.Substring(0, iDot - 1)
            Else
                sOut = sFile.Substring(iDot)
            End If
        Else
            sOut = sFile
        End If
        Return sOut
    End Function
    Friend Function NameFromPathAndFilename(ByVal PathAndFileName As String, ByVal ExtractPath As Boolean) As String
        Dim iSlash As Integer = 0
        Dim strOut As String = ""
        ' Only the platform separator is searched; for "C:\data\a.txt" it gives 8, yielding
        ' "C:\data" or "a.txt".
        iSlash = InStrRev(PathAndFileName, IO.Path.DirectorySeparatorChar)
        If iSlash > 0 Then
            If ExtractPath = True Then
                strOut = PathAndFileName.Substring(0, iSlash - 1)
            Else
                strOut = PathAndFileName.Substring(iSlash)
            End If
        Else
            strOut = PathAndFileName
        End If
        Return strOut
    End Function
End Module
