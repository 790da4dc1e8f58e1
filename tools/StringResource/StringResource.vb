' Build tool: writes the page's string resource, a plain text file, as a .res file
' (an empty entry, then the text as resource type 0xEBB, name 101, neutral language),
' which the compiler embeds as the assembly's Win32 resource.
Module StringResource

    Sub Main(args As String())
        Dim data As Byte() = IO.File.ReadAllBytes(args(0))
        Using writer As New IO.BinaryWriter(IO.File.Create(args(1)))
            For Each entry As Byte() In {New Byte() {}, data}
                Dim named As Boolean = entry.Length > 0
                writer.Write(entry.Length) ' data size
                writer.Write(32) ' header size
                writer.Write(&HFFFFUS) : writer.Write(If(named, &HEBBUS, 0US)) ' type
                writer.Write(&HFFFFUS) : writer.Write(If(named, 101US, 0US)) ' name
                writer.Write(0) ' data version
                writer.Write(If(named, &H30US, 0US)) ' memory flags
                writer.Write(0US) ' language: neutral
                writer.Write(0L) ' version, characteristics
                writer.Write(entry)
                writer.Write(New Byte((4 - entry.Length Mod 4) Mod 4 - 1) {})
            Next
        End Using
    End Sub

End Module
