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

    ''' <summary>
    ''' Close through the Stream type writes the buffered bytes and the final block.
    ''' </summary>
    <Fact>
    Public Sub StreamCloseWritesTheFinalBlock()
        Dim dati = Campione()
        Dim compressi As New MemoryStream()
        Dim enc As Stream = New DeflateEncoder.DeflateOutputStream(compressi, True)
        enc.Write(dati, 0, 5000)
        enc.Close()

        compressi.Position = 0
        Dim letti As New MemoryStream()
        Using ds As New DeflateStream(compressi, CompressionMode.Decompress)
            ds.CopyTo(letti)
        End Using
        Assert.Equal(dati.Take(5000).ToArray(), letti.ToArray())
    End Sub

    ''' <summary>
    ''' A stored block longer than the 32 KB window, read with a larger buffer, then a fixed-code
    ''' block with one match (length 3, distance 1): it repeats the stored block's last byte.
    ''' </summary>
    <Fact>
    Public Sub MatchAfterLongStoredBlockCopiesItsLastBytes()
        Dim dati(39999) As Byte
        Call New Random(5).NextBytes(dati)
        Dim compressi As New MemoryStream()
        compressi.WriteByte(0)
        compressi.Write(BitConverter.GetBytes(CUShort(dati.Length)), 0, 2)
        compressi.Write(BitConverter.GetBytes(CUShort((Not dati.Length) And &HFFFF)), 0, 2)
        compressi.Write(dati, 0, dati.Length)
        compressi.Write(New Byte() {3, 2, 0}, 0, 3)
        Dim atteso = dati.Concat(Enumerable.Repeat(dati(39999), 3)).ToArray()

        compressi.Position = 0
        Dim letti As New MemoryStream()
        Using ds As New DeflateStream(compressi, CompressionMode.Decompress, True)
            ds.CopyTo(letti)
        End Using
        Assert.Equal(atteso, letti.ToArray())

        compressi.Position = 0
        Dim buffer(50000) As Byte
        Dim n As Integer = New Inflater.DeflateReader(compressi).Read(buffer, 0, buffer.Length)
        Assert.Equal(atteso, buffer.Take(n).ToArray())
    End Sub

End Class
