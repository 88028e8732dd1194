' Stand-in for ComponentOne's C1ZipFile: the members MTAVersionChecker's MainForm calls
' (New, Shared IsZipFile, Open, Entries.ExtractFolder, Close), handing the work on to System.IO.Compression.
Imports System.IO
Imports System.IO.Compression

Namespace C1.C1Zip

    Public Class C1ZipFile
        Private _archive As ZipArchive
        Private _entries As C1ZipEntryCollection

        Public Shared Function IsZipFile(fileName As String) As Boolean
            Try
                Using archive = ZipFile.OpenRead(fileName)
                    Return True
                End Using
            Catch ex As InvalidDataException
                Return False
            End Try
        End Function

        Public Sub Open(fileName As String)
            Close()
            _archive = ZipFile.OpenRead(fileName)
            _entries = New C1ZipEntryCollection(_archive)
        End Sub

        Public ReadOnly Property Entries As C1ZipEntryCollection
            Get
                Return _entries
            End Get
        End Property

        Public Sub Close()
            If _archive IsNot Nothing Then _archive.Dispose()
            _archive = Nothing
            _entries = Nothing
        End Sub
    End Class

    Public Class C1ZipEntryCollection
        Private ReadOnly _archive As ZipArchive

        Friend Sub New(archive As ZipArchive)
            _archive = archive
        End Sub

        ' Writes every entry of the archive under the folder, keeping the archive's paths and replacing files there.
        Public Sub ExtractFolder(folder As String)
            Dim root = Path.GetFullPath(folder)
            For Each entry In _archive.Entries
                Dim target = Path.GetFullPath(Path.Combine(root, entry.FullName.Replace("\"c, "/"c)))
                If Not target.StartsWith(root, StringComparison.Ordinal) Then Continue For
                If entry.Name = String.Empty Then
                    Directory.CreateDirectory(target)
                Else
                    Directory.CreateDirectory(Path.GetDirectoryName(target))
                    entry.ExtractToFile(target, True)
                End If
            Next
        End Sub
    End Class
End Namespace
