' Writes a text file as a .res file that the compiler embeds as a Win32 resource: the empty
' entry that starts every .res file, then the text as type 0xEBB, name 101, which is where the
' page's ReadStringResource looks for its literal markup.
Public Class MakeStringResource
    Implements ITask

    Public Property BuildEngine As IBuildEngine Implements ITask.BuildEngine
    Public Property HostObject As ITaskHost Implements ITask.HostObject
    <Required> Public Property Source As String
    <Required> Public Property Output As String

    Public Function Execute() As Boolean Implements ITask.Execute
        Dim data As Byte() = IO.File.ReadAllBytes(Source)
        Using writer As New IO.BinaryWriter(IO.File.Create(Output))
            WriteHeader(writer, 0, 0, 0, 0)
            WriteHeader(writer, data.Length, &HEBB, 101, &H30)
            writer.Write(data)
            writer.Write(New Byte((4 - data.Length Mod 4) Mod 4 - 1) {})
        End Using
        Return True
    End Function

    ' DataSize, HeaderSize, type and name as 0xFFFF + id, DataVersion, MemoryFlags, LanguageId,
    ' Version, Characteristics.
    Private Sub WriteHeader(writer As IO.BinaryWriter, dataSize As Integer, type As UShort, name As UShort, flags As UShort)
        writer.Write(dataSize) : writer.Write(32)
        writer.Write(UShort.MaxValue) : writer.Write(type)
        writer.Write(UShort.MaxValue) : writer.Write(name)
        writer.Write(0) : writer.Write(flags) : writer.Write(CUShort(0)) : writer.Write(0) : writer.Write(0)
    End Sub
End Class
