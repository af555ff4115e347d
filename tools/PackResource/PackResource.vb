' Build step of App.vbproj: packs the page's static markup (a text file) into the .res file
' that the project names as its Win32Resource, as the page's string resource (type 0xEBB, ID 101).
Module PackResource

    Sub Main(ByVal args As String())
        Using writer As New BinaryWriter(File.Create(args(1)))
            WriteEntry(writer, 0, 0, 0, New Byte() {})
            WriteEntry(writer, &HEBB, 101, &H30, File.ReadAllBytes(args(0)))
        End Using
    End Sub

    ' One entry of a 32-bit .res file: its 32-byte header, then the data padded to 4 bytes.
    Private Sub WriteEntry(ByVal writer As BinaryWriter, ByVal type As UShort, ByVal id As UShort, ByVal memoryFlags As UShort, ByVal data As Byte())
        writer.Write(data.Length)
        writer.Write(32)
        writer.Write(&HFFFFUS)
        writer.Write(type)
        writer.Write(&HFFFFUS)
        writer.Write(id)
        writer.Write(0)
        writer.Write(memoryFlags)
        writer.Write(0US)
        writer.Write(0)
        writer.Write(0)
        writer.Write(data)
        writer.Write(New Byte((4 - data.Length Mod 4) Mod 4 - 1) {})
    End Sub

End Module
