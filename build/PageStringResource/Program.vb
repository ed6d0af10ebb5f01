Imports System.IO

''' <summary>
''' PageStringResource html res: writes html as the Win32 resource of type 10 named 101, which
''' ReadStringResource reads, into the .res file res.
''' </summary>
Module Program
    Sub Main(ByVal args As String())
        Dim data As Byte() = File.ReadAllBytes(args(0))
        Using writer As New BinaryWriter(File.Create(args(1)))
            ' An empty entry, then the resource's: data size, header size, type, name, data
            ' version, flags 0x30 with language 0, version, characteristics; then the data.
            For Each value As Integer In New Integer() {0, 32, &HFFFF, &HFFFF, 0, 0, 0, 0,
                                                        data.Length, 32, &HAFFFF, &H65FFFF, 0, &H30, 0, 0}
                writer.Write(value)
            Next
            writer.Write(data)
            writer.Write(New Byte((4 - data.Length Mod 4) Mod 4 - 1) {})
        End Using
    End Sub
End Module
