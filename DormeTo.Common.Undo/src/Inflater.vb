Imports System.IO

Friend NotInheritable Class Inflater
    ''' <summary>
    ''' Copies decoded bytes in 4096-byte pieces. Read returns 0 only after the final block has been
    ''' consumed, so that ends the loop.
    ''' </summary>
    Public Shared Sub Decompress(input As Stream, output As Stream)
        Dim buffer As Byte() = New Byte(4095) {}
        Dim reader As New DeflateReader(input)
        Do
            Dim count As Integer = reader.Read(buffer, 0, buffer.Length)
            If count <= 0 Then
                Return
            End If
            output.Write(buffer, 0, count)
        Loop
    End Sub

    ''' <summary>
    ''' Decompresses data that has been compressed according
    ''' to the "deflate" standard described in rfc1951.
    ''' </summary>
    Public NotInheritable Class DeflateReader
        ''' <summary>
        ''' Source of the compressed bits
        ''' </summary>
        Private _input As BitReader
        ''' <summary>
        ''' Huffman trees for literal/length and distance codes
        ''' </summary>
        Private _table As HuffmanTable
        ''' <summary>
        ''' True, if the reader has seen the final block
        ''' </summary>
        Private _finalBlock As Boolean
        ''' <summary>
        ''' Remaining bytes of the current stored block
        ''' </summary>
        Private _storedRemaining As Integer
        ''' <summary>
        ''' Bit position where the current block starts
        ''' </summary>
        Private _blockStart As Long
        ''' <summary>
        ''' Bit position after the last decoded data
        ''' </summary>
        Private _blockEnd As Long
        ''' <summary>
        ''' End of stream detected
        ''' </summary>
        Private _endOfStream As Boolean
        ''' <summary>
        ''' Remaining bytes of the match being copied
        ''' </summary>
        Private _copyRemaining As Integer
        ''' <summary>
        ''' True, if the end-of-block code of the current block has been read
        ''' </summary>
        Private _blockDone As Boolean
        ''' <summary>
        ''' Contains the output data
        ''' </summary>
        Private _window As New SlidingWindow(32769)
        ''' <summary>
        ''' Type of the current block (-1 => no block being decoded)
        ''' </summary>
        Private _blockType As Integer = -1
        ''' <summary>
        ''' Distance of the match being copied
        ''' </summary>
        Private _copyDistance As Integer = -1

        Public Sub New(input As Stream)
            _input = New BitReader(input)
        End Sub

        Public Function Read(buffer As Byte(), offset As Integer, count As Integer) As Integer
            If buffer Is Nothing Then
                Throw New ArgumentNullException()
            End If
            ' Once the last block has finished, every later call returns 0 without reading any
            ' more input.
            If count = 0 OrElse _endOfStream Then
                Return 0
            End If
            Dim total As Integer = 0
            ' Fills the whole request unless the stream ends, so a short result means the final
            ' block is done.
            Do While total < count
                Do While _blockType < 0 AndAlso Not _endOfStream
                    ' fetch next block
                    _endOfStream = Not ReadBlockHeader()
                Loop
                If _endOfStream Then
                    Exit Do
                End If
                Dim decoded As Integer = DecodeBlock(buffer, offset + total, count - total)
                ' A block is left only after a call that yields no bytes. Output decoded just
                ' before an end-of-block symbol is returned first, and the block is closed on the
                ' next pass.
                If decoded <= 0 Then
                    ' block finished => next block
                    _blockType = -1
                Else
                    total += decoded
                End If
            Loop
            Return total
        End Function

        ''' <summary>
        ''' Reads the next block header.
        ''' </summary>
        ''' <returns>
        ''' False if the final block has already been read.
        ''' </returns>
        Private Function ReadBlockHeader() As Boolean
            If _finalBlock Then
                Return False
            End If

            _blockStart = _input._position
            ' Read the block header
            _finalBlock = _input.ReadBits(1) > 0
            _blockType = _input.ReadBits(2)
            Dim literalLengths As ValuePair(), distances As ValuePair()
            Select Case _blockType
                Case 0
                    ' Stored data starts on a byte boundary. The bits left in the current byte are
                    ' skipped and counted in the position.
                    _input.AlignToByte()
                    ' Read len and nlen
                    Dim length As Integer = _input.ReadBits(16)
                    Dim complement As Integer = _input.ReadBits(16)
                    ' Rejects the header unless complement is the exact inverse of length.
                    If (length Xor complement) <> &HFFFF Then
                        Throw New InvalidOperationException()
                    End If
                    _storedRemaining = length
                    _table = Nothing
                    ' DecodeBlock checks for type 0 before _blockDone, so stored blocks run on
                    ' _storedRemaining alone.
                    _blockDone = True
                Case 1
                    ' Fixed codes are never written out, but taken from the tables.
                    literalLengths = DeflateTables.FixedLiteralCodes
                    distances = DeflateTables.FixedDistanceCodes
                    _storedRemaining = 0
                    _table = DeflateTables.FixedTable
                    _blockDone = False
                Case 2
                    ' Dynamic blocks carry their own code lengths, and both trees are built from
                    ' them for this block only.
                    ReadDynamicHeader(_input, literalLengths, distances)
                    _storedRemaining = 0
                    _table = DeflateTables.BuildTable(literalLengths, distances)
                    _blockDone = False
                Case Else
                    Throw New InvalidOperationException()
            End Select
            _blockEnd = _input._position
            Return True
        End Function

        ''' <summary>
        ''' Decodes data of the current block.
        ''' </summary>
        ''' <param name="buffer">output buffer in which the decoded bytes are written</param>
        ''' <param name="offset">offset into the output buffer</param>
        ''' <param name="count">maximum number of bytes to be written</param>
        ''' <returns>The number of bytes decoded.</returns>
        Private Function DecodeBlock(buffer As Byte(), offset As Integer, count As Integer) As Integer
            Dim start As Integer = offset
            If _blockType = 0 Then
                If _storedRemaining > 0 Then
                    ' Limited by both the caller's space and the block, so one stored block can
                    ' span several Read calls.
                    Dim chunk As Integer = Math.Min(count, _storedRemaining)
                    _input.ReadBytes(buffer, offset, chunk)
                    ' Stored bytes still go into the history so later matches can refer back to
                    ' them.
                    _window.WriteBytes(buffer, offset, chunk)
                    _storedRemaining -= chunk
                    count -= chunk
                    offset += chunk
                End If
            ElseIf Not _blockDone Then
                ' A match that was cut short by a full buffer on the previous call is finished
                ' first.
                If _copyRemaining > 0 Then
                    CopyMatch(buffer, offset, count)
                End If
                If count > 0 Then
                    ' Decode compressed data
                    Dim symbol As Integer
                    Do
                        symbol = DecodeSymbol(_input, _table.LiteralTree)
                        _blockDone = symbol = 256
                        If _blockDone Then
                            Exit Do
                        End If
                        If symbol < 256 Then
                            buffer(offset) = CByte(symbol)
                            offset += 1
                            _window.WriteByte(CByte(symbol))
                            count -= 1
                        ElseIf symbol <= 285 Then
                            Dim length As Integer = ReadLength(_input, symbol)
                            Dim distance As Integer = ReadDistance(_input, _table.DistanceTree)
                            ' A distance that reaches before the first output byte has nothing to
                            ' copy and is rejected.
                            If distance > _window._totalWritten Then
                                Throw New InvalidOperationException()
                            End If
                            _copyDistance = distance
                            _copyRemaining = length
                            CopyMatch(buffer, offset, count)
                        End If
                    Loop While count > 0
                End If
            End If
            _blockEnd = _input._position
            Return offset - start
        End Function

        ''' <summary>
        ''' Advances offset and count for the caller. Any part that did not fit stays in
        ''' _copyRemaining for the next call.
        ''' </summary>
        Private Sub CopyMatch(buffer As Byte(), ByRef offset As Integer, ByRef count As Integer)
            ' Copy it from our output window.
            Dim length As Integer = Math.Min(_copyRemaining, count)
            ' When the distance is shorter than the length, the match overlaps its own output and
            ' the last distance bytes repeat. For distance 2 and length 5 over history "ab", the
            ' 2-byte chunk is written twice and then 1 more byte, giving "ababa".
            Dim chunk As Byte() = _window.CopyFromHistory(_copyDistance, Math.Min(length, _copyDistance))
            count -= length
            _copyRemaining -= length
            ' Each pass also appends the chunk to the window, keeping the history in step with the
            ' output.
            While length > chunk.Length
                Array.Copy(chunk, 0, buffer, offset, chunk.Length)
                offset += chunk.Length
                length -= chunk.Length
                _window.WriteBytes(chunk, 0, chunk.Length)
            End While
            Array.Copy(chunk, 0, buffer, offset, length)
            offset += length
            _window.WriteBytes(chunk, 0, length)
        End Sub

        ''' <summary>
        ''' Returns True only when all count bytes were decoded and discarded. False means the
        ''' stream ended first.
        ''' </summary>
        Public Function Skip(count As Integer) As Boolean
            Dim buffer As Byte() = New Byte(1023) {}
            Do While count > 0
                Dim read As Integer = Me.Read(buffer, 0, Math.Min(1024, count))
                If read <= 0 Then
                    Exit Do
                End If
                count -= read
            Loop
            Return count <= 0
        End Function

        ''' <summary>
        ''' Decodes and discards everything up to the end of the final block.
        ''' </summary>
        Public Sub Drain()
            Dim buffer As Byte() = New Byte(1023) {}
            Do
            Loop While Read(buffer, 0, 1024) > 0
        End Sub

        ''' <summary>
        ''' Reads one bit per tree level. A missing branch means the bits form no code in this tree,
        ''' which throws.
        ''' </summary>
        Private Shared Function DecodeSymbol(reader As BitReader, node As HuffmanNode) As Integer
            Do While node IsNot Nothing AndAlso Not node.IsLeaf
                Dim bit As Boolean = reader.ReadBits(1) > 0
                node = If(bit, node.OneBranch, node.ZeroBranch)
            Loop
            If node Is Nothing Then
                Throw New InvalidOperationException()
            End If
            Return node.Symbol
        End Function

        Private Shared Function ReadLength(reader As BitReader, symbol As Integer) As Integer
            Dim baseLength As Integer, extraBits As Integer
            DeflateTables.LengthBase(symbol, baseLength, extraBits)
            ' With a base of 11 and one extra bit of value 1, the length is 12.
            If extraBits > 0 Then
                Return baseLength + reader.ReadBits(extraBits)
            End If
            Return baseLength
        End Function

        Private Shared Function ReadDistance(reader As BitReader, tree As HuffmanNode) As Integer
            Dim code As Integer = DecodeSymbol(reader, tree)
            ' Distance codes above 29 are rejected before the tables are indexed.
            If code > 29 Then
                Throw New InvalidOperationException()
            End If
            Dim baseDistance As Integer = DeflateTables.DistanceBase(code)
            Dim extraBits As Integer = DeflateTables.DistanceExtra(code)
            If extraBits <= 0 Then
                Return baseDistance
            End If
            Dim extra As Integer = reader.ReadBits(extraBits)
            If code = 284 Then
                If extra > 30 Then
                    Throw New InvalidOperationException()
                End If
            End If
            Return baseDistance + extra
        End Function

        Private Sub ReadDynamicHeader(reader As BitReader, ByRef literalLengths As ValuePair(), ByRef distances As ValuePair())
            ' The header counts give 257 to 288 literal/length codes, 1 to 32 distance codes and 4
            ' to 19 code-length codes.
            Dim literalCount As Integer = reader.ReadBits(5) + 257
            Dim distanceCount As Integer = reader.ReadBits(5) + 1
            Dim codeLengthCount As Integer = reader.ReadBits(4) + 4
            If literalCount > 286 Then
                Throw New InvalidOperationException()
            End If
            Dim order As Integer() = DeflateTables.CodeLengthOrder
            Dim codeLengths As Integer() = New Integer(18) {}
            Dim index As Integer = 0
            While index < codeLengthCount
                ' The code-length code lengths arrive in the sequence given by order. Entries that
                ' are never read stay 0.
                codeLengths(order(index)) = reader.ReadBits(3)
                index += 1
            End While
            Dim codeLengthPairs As ValuePair() = DeflateTables.CanonicalCodes(codeLengths)
            Dim codeLengthTree As HuffmanNode = DeflateTables.BuildTree(codeLengthPairs)
            ' Literal and distance lengths are decoded as one run, so a repeat code may cross from
            ' one set into the other. With literalCount 260 and distanceCount 2, entries 260 and
            ' 261 are the distance lengths.
            Dim lengths As Integer() = ReadCodeLengths(reader, codeLengthTree, literalCount + distanceCount)
            literalLengths = New ValuePair(literalCount - 1) {}
            For i As Integer = 0 To literalCount - 1
                literalLengths(i).SecondValue = lengths(i)
            Next
            DeflateTables.AssignCanonicalCodes(literalLengths)
            distances = New ValuePair(distanceCount - 1) {}
            Dim k As Integer = 0
            While k < distanceCount
                distances(k).SecondValue = lengths(k + literalCount)
                k += 1
            End While
            DeflateTables.AssignCanonicalCodes(distances)
        End Sub

        ''' <summary>
        ''' Decodes the deflate encoded code length table.
        ''' </summary>
        ''' <param name="reader">the input source.</param>
        ''' <param name="tree">the code length tree.</param>
        ''' <param name="count">the number of code lengths to generate.</param>
        Private Shared Function ReadCodeLengths(reader As BitReader, tree As HuffmanNode, count As Integer) As Integer()
            Dim lengths As Integer() = New Integer(count - 1) {}
            Dim index As Integer = 0
            While index < count
                Dim symbol As Integer = DecodeSymbol(reader, tree)
                If symbol < 16 Then
                    lengths(index) = symbol
                ElseIf symbol = 16 Then
                    ' Repeats the previous length 3 to 6 times.
                    Dim repeat As Integer = reader.ReadBits(2) + 3
                    ' A run may not go past the requested number of lengths.
                    If repeat + index > lengths.Length Then
                        Throw New InvalidOperationException()
                    End If
                    For i As Integer = 0 To repeat - 1
                        lengths(index + i) = lengths(index - 1)
                    Next
                    ' Minus one because the end of the loop adds one for the symbol itself.
                    index += repeat - 1
                ElseIf symbol = 17 Then
                    ' Runs of 3 to 10 zeros only move the index, since the array already holds
                    ' zeros.
                    Dim zeros As Integer = reader.ReadBits(3) + 3
                    If zeros + index > lengths.Length Then
                        Throw New InvalidOperationException()
                    End If
                    index += zeros - 1
                ElseIf symbol = 18 Then
                    ' Runs of 11 to 138 zeros.
                    Dim zeros As Integer = reader.ReadBits(7) + 11
                    If zeros + index > lengths.Length Then
                        Throw New InvalidOperationException()
                    End If
                    index += zeros - 1
                Else
                    Throw New InvalidOperationException()
                End If
                index += 1
            End While
            Return lengths
        End Function
    End Class

    ''' <summary>
    ''' Reads single bits and whole bytes from a stream.
    ''' </summary>
    Private NotInheritable Class BitReader
        Private _bitBuffer As UInteger
        Private _bitOffset As Integer
        Private _bitCount As Integer
        Private _stream As Stream
        ''' <summary>
        ''' Number of bits consumed
        ''' </summary>
        Friend _position As Long

        Friend Sub New(stream As Stream)
            _stream = stream
        End Sub

        ''' <summary>
        ''' Bits are taken least significant first. New bytes are placed above the bits already
        ''' held, and the result is the low count bits starting at _bitOffset.
        ''' </summary>
        Friend Function ReadBits(count As Integer) As Integer
            _position = _position + count
            ' Only whole bytes are fetched, so up to seven unused bits may stay buffered after a
            ' call.
            Dim needed As Integer = count - (_bitCount - _bitOffset)
            While needed > 0
                _bitBuffer = _bitBuffer Or (CUInt(_stream.ReadByte()) << _bitCount)
                _bitCount += 8
                needed -= 8
            End While
            Dim result As Integer = CInt((_bitBuffer >> _bitOffset) And CUInt((1 << count) - 1))
            _bitOffset += count
            If _bitCount = _bitOffset Then
                _bitOffset = 0
                _bitCount = 0
                _bitBuffer = 0UI
                Return result
            End If
            If _bitOffset < 8 Then
                Return result
            End If
            ' Consumed bits are shifted out once a byte or more has been used. This keeps the
            ' unread bits low so the 32-bit buffer has room for the next refill.
            _bitBuffer >>= _bitOffset
            _bitCount -= _bitOffset
            _bitOffset = 0
            Return result
        End Function

        Friend Sub AlignToByte()
            If _bitCount <> _bitOffset Then
                ' Skipped bits still count as consumed, so _position stays the number of bits
                ' taken from the stream.
                _position += _bitCount - _bitOffset
            End If
            _bitOffset = 0
            _bitCount = 0
            _bitBuffer = 0UI
        End Sub

        Friend Sub ReadBytes(buffer As Byte(), offset As Integer, count As Integer)
            ' Whole bytes are read straight from the stream, which is only correct when no bits
            ' are buffered.
            If _bitCount <> _bitOffset Then
                Throw New InvalidOperationException()
            End If
            Dim bytesRead As Integer = 0
            Do While bytesRead < count
                Dim n As Integer = _stream.Read(buffer, offset + bytesRead, count - bytesRead)
                If n <= 0 Then
                    Exit Do
                End If
                bytesRead += n
            Loop
            _position += bytesRead << 3
            If bytesRead <> count Then
                Throw New InvalidOperationException()
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Circular buffer holding the most recent output.
    ''' </summary>
    Private NotInheritable Class SlidingWindow
        ''' <summary>
        ''' Internal work buffer
        ''' </summary>
        Private _buffer As Byte()
        ''' <summary>
        ''' Next write position
        ''' </summary>
        Private _end As Integer
        Friend _size As Integer
        ''' <summary>
        ''' Total bytes written
        ''' </summary>
        Friend _totalWritten As Long

        ''' <summary>
        ''' Create a window with the specified size
        ''' </summary>
        ''' <param name="size">
        ''' The buffer length
        ''' </param>
        Friend Sub New(size As Integer)
            ' The reader passes 32769, one more than the largest deflate distance of 32768, so
            ' every legal distance stays inside the buffer.
            _size = size
            _buffer = New Byte(size - 1) {}
        End Sub

        ''' <summary>
        ''' Write a byte to buffer
        ''' </summary>
        ''' <param name="value">
        ''' The value to write
        ''' </param>
        Friend Sub WriteByte(value As Byte)
            Dim position As Integer = _end
            _end = position + 1
            _buffer(position) = value
            ' Wraps to the start so that the buffer keeps only the most recent _size bytes.
            If _end >= _size Then
                _end = 0
            End If
            _totalWritten += 1
        End Sub

        ''' <summary>
        ''' Write a block of data to buffer
        ''' </summary>
        ''' <param name="data">data to write</param>
        ''' <param name="offset">offset of first byte to write</param>
        ''' <param name="count">number of bytes to write</param>
        Friend Sub WriteBytes(data As Byte(), offset As Integer, count As Integer)
            _totalWritten = _totalWritten + count
            If count >= _size Then
                Array.Copy(data, offset + count - _size, _buffer, 0, _size)
                _end = 0
                Return
            End If
            ' Splits a write at the end of the buffer. With size 32769, _end 32000 and count 1000,
            ' 769 bytes go to the tail and 231 to the front, and _end becomes 231.
            If _end + count > _size Then
                Dim first As Integer = _size - _end
                Dim rest As Integer = _end + count - _size
                Array.Copy(data, offset, _buffer, _end, first)
                Array.Copy(data, offset + first, _buffer, 0, rest)
                _end = rest
                Return
            End If
            Array.Copy(data, offset, _buffer, _end, count)
            _end += count
            If _end = _size Then
                _end = 0
            End If
        End Sub

        ''' <summary>
        ''' Copy previously written data from the buffer
        ''' </summary>
        ''' <param name="distance">Distance back from the write position</param>
        ''' <param name="length">Number of bytes to copy</param>
        ''' <returns>The copied bytes</returns>
        Friend Function CopyFromHistory(distance As Integer, length As Integer) As Byte()
            ' The only caller limits length to distance, so the copied span never includes bytes
            ' that have not been written yet.
            Dim result As Byte() = New Byte(length - 1) {}
            ' There are three cases: the span lies wholly before _end, lies wholly in the tail, or
            ' starts in the tail and continues at the front.
            If _end >= distance Then
                Array.Copy(_buffer, _end - distance, result, 0, length)
                Return result
            End If
            ' With _end 10, distance 30 and length 25, wrapped is 20, so 20 bytes come from _size
            ' - 20 and 5 from index 0.
            Dim wrapped As Integer = distance - _end
            If wrapped >= length Then
                Array.Copy(_buffer, _size - wrapped, result, 0, length)
                Return result
            End If
            Array.Copy(_buffer, _size - wrapped, result, 0, wrapped)
            Array.Copy(_buffer, 0, result, wrapped, length - wrapped)
            Return result
        End Function
    End Class
End Class
