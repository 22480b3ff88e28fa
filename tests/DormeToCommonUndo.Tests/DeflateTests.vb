Imports System.IO
Imports System.IO.Compression
Imports System.Text
Imports DormeTo.Common.Undo
Imports Xunit

Public Class DeflateTests

    ''' <summary>
    ''' Text that repeats (matches, dynamic trees), random bytes (stored blocks) and a long run,
    ''' more than the 8 KB buffer and the 32 KB window.
    ''' </summary>
    Private Shared Function Campione() As Byte()
        Dim ms As New MemoryStream()
        Dim rnd As New Random(7)
        For i As Integer = 0 To 3000
            Dim riga = Encoding.ASCII.GetBytes("Stazione " & (i Mod 37) & ";pioggia=" & rnd.Next(100) & vbCrLf)
            ms.Write(riga, 0, riga.Length)
        Next
        Dim casuali(20000) As Byte
        rnd.NextBytes(casuali)
        ms.Write(casuali, 0, casuali.Length)
        ms.Write(New Byte(40000) {}, 0, 40001)
        Return ms.ToArray()
    End Function

    <Fact>
    Public Sub EncoderOutputReadByDeflateStream()
        Dim dati = Campione()
        Dim compressi As New MemoryStream()
        Using enc As New DeflateEncoder.DeflateOutputStream(compressi, True)
            enc.Write(dati, 0, 5000)
            enc.Write(dati, 5000, dati.Length - 5000)
        End Using
        Assert.True(compressi.Length < dati.Length \ 2)

        compressi.Position = 0
        Dim letti As New MemoryStream()
        Using ds As New DeflateStream(compressi, CompressionMode.Decompress)
            ds.CopyTo(letti)
        End Using
        Assert.Equal(dati, letti.ToArray())
    End Sub

    ''' <summary>
    ''' Random bytes cost more with Huffman codes than as they are, so the blocks are stored:
    ''' the output is the input plus 5 header bytes a block.
    ''' </summary>
    <Fact>
    Public Sub IncompressibleDataIsStored()
        Dim dati(20000) As Byte
        Call New Random(3).NextBytes(dati)
        Dim compressi As New MemoryStream()
        Using enc As New DeflateEncoder.DeflateOutputStream(compressi, True)
            enc.Write(dati, 0, dati.Length)
        End Using
        Assert.True(compressi.Length <= dati.Length + 16)

        compressi.Position = 0
        Dim letti As New MemoryStream()
        Inflater.Decompress(compressi, letti)
        Assert.Equal(dati, letti.ToArray())
    End Sub

    <Fact>
    Public Sub InflaterReadsDeflateStreamOutput()
        Dim dati = Campione()
        Dim compressi As New MemoryStream()
        Using ds As New DeflateStream(compressi, CompressionMode.Compress, True)
            ds.Write(dati, 0, dati.Length)
        End Using

        compressi.Position = 0
        Dim letti As New MemoryStream()
        Inflater.Decompress(compressi, letti)
        Assert.Equal(dati, letti.ToArray())
    End Sub

End Class
