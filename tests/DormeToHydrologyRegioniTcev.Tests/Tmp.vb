Imports Xunit
Imports System.Runtime.Serialization.Formatters.Binary
Public Class Tmp
    <Fact>
    Sub Genera()
        For Each n In {1, 2}
            Dim il As New ImageList With {.ColorDepth = ColorDepth.Depth32Bit, .ImageSize = New Size(16, 16)}
            For i = 1 To n
                il.Images.Add(New Bitmap(16, 16))
            Next
            IO.File.AppendAllText("/tmp/ils.log", "count " & il.Images.Count & " " & il.ImageSize.ToString & vbLf)
            Dim s = il.ImageStream
            Using ms As New IO.MemoryStream
                Dim bf As New BinaryFormatter
                bf.Serialize(ms, s)
                IO.File.WriteAllText("/tmp/ils" & n & ".b64", Convert.ToBase64String(ms.ToArray()))
                ms.Position = 0
                Dim back = CType(bf.Deserialize(ms), ImageListStreamer)
                Dim il2 As New ImageList
                il2.ImageStream = back
                IO.File.AppendAllText("/tmp/ils.log", n & ": " & il2.Images.Count & " " & il2.ImageSize.ToString & vbLf)
            End Using
        Next
    End Sub
End Class
