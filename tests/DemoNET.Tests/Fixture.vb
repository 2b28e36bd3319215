Imports System.Text

''' <summary>
''' A temporary folder for one test, with files made in it, archives made through modZIP40 and
''' the central directory of an archive read back byte by byte.
''' </summary>
Public MustInherit Class Fixture
    Implements IDisposable

    Protected ReadOnly Dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName

    Protected Function MakeFile(name As String, Optional text As String = Nothing) As String
        Dim file = Path.Combine(Dir, name)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        IO.File.WriteAllText(file, If(text, name & ": " & New String("x"c, 300)))
        Return file
    End Function

    ''' <summary>Zips the files with names relative to Dir, encrypted with the mode when a password is given.</summary>
    Friend Function MakeZip(zip As String, password As String, mode As EncryptMode, ParamArray files() As String) As String
        sevZIP_SetRootDir(Dir)
        sevZIP_SetCompressionRate(6)
        sevZip_SetEncryption(mode)
        For Each f In files
            Assert.Equal(1, sevZIP_ZipAddFileEx(zip, f, password, 1, 0))
        Next
        Return zip
    End Function

    ''' <summary>Shows the form, so that Dialogs made after it leaves it alone.</summary>
    Protected Shared Function Shown(Of T As Form)(form As T) As T
        form.Show()
        Return form
    End Function

    Public Structure Entry
        Public Name As String
        Public Flags, Method, Size, Compressed As Integer
        Public Crc As UInteger
    End Structure

    ''' <summary>Reads every entry of the central directory, and the archive comment.</summary>
    Protected Shared Function ReadEntries(zip As String, Optional ByRef comment As String = Nothing) As List(Of Entry)
        Dim b = IO.File.ReadAllBytes(zip)
        Dim eocd = b.Length - 22
        While BitConverter.ToInt32(b, eocd) <> &H6054B50
            eocd -= 1
        End While
        comment = Encoding.UTF8.GetString(b, eocd + 22, BitConverter.ToUInt16(b, eocd + 20))
        Dim entries As New List(Of Entry)
        Dim p = BitConverter.ToInt32(b, eocd + 16)
        For i = 1 To BitConverter.ToUInt16(b, eocd + 10)
            Dim nameLength = BitConverter.ToUInt16(b, p + 28)
            entries.Add(New Entry With {.Name = Encoding.UTF8.GetString(b, p + 46, nameLength),
                .Flags = BitConverter.ToUInt16(b, p + 8), .Method = BitConverter.ToUInt16(b, p + 10),
                .Crc = BitConverter.ToUInt32(b, p + 16), .Compressed = BitConverter.ToInt32(b, p + 20),
                .Size = BitConverter.ToInt32(b, p + 24)})
            p += 46 + nameLength + BitConverter.ToUInt16(b, p + 30) + BitConverter.ToUInt16(b, p + 32)
        Next
        Return entries
    End Function

    Protected Shared Function Names(zip As String) As String()
        Return ReadEntries(zip).Select(Function(e) e.Name).OrderBy(Function(n) n).ToArray()
    End Function

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Dir, True)
    End Sub
End Class
