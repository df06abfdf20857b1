''' <summary>
''' Build step: writes a Win32 .res file that holds one resource, id 101 of type 0xEBB, whose data
''' is the given file's bytes. ASP.NET reads a page's literal markup from that resource.
''' Usage: StringResource SOURCE DESTINATION
''' </summary>
Module Program
    Sub Main(args As String())
        Dim data As Byte() = IO.File.ReadAllBytes(args(0))
        Using writer As New IO.BinaryWriter(IO.File.Create(args(1)))
            ' An empty entry comes first (DataSize 0, HeaderSize 32, type and name 0xFFFF 0), then
            ' the entry: DataSize, HeaderSize, type 0xEBB, name 101, DataVersion,
            ' MemoryFlags 0x30 with LanguageId 0, Version and Characteristics.
            For Each value As Integer In {0, 32, &HFFFF, &HFFFF, 0, 0, 0, 0, data.Length, 32, &HEBB0000 Or &HFFFF, &H650000 Or &HFFFF, 0, &H30, 0, 0}
                writer.Write(value)
            Next
            writer.Write(data)
            writer.Write(New Byte((4 - data.Length Mod 4) Mod 4 - 1) {})
        End Using
    End Sub
End Module
