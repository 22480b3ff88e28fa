' Compresses bytes written to a stream into the DEFLATE format, keeping a persistent match history
' across blocks. The outer stream type stages writes in an 8 KB buffer and hands chunks to the
' block writer. The block writer asks the lazy matcher to turn each chunk into literal and match
' symbols. The matcher searches a sliding window of earlier bytes through a hash chain of 3-byte
' prefixes. For each chunk the block writer picks a stored, fixed-Huffman or dynamic-Huffman block
' by estimated bit cost and packs the bits through the bit writer, whose partial byte carries over
' between blocks. Flush emits an empty stored block as a byte-aligned sync point, and the first
' Close emits the final block and is the only call that does so.
Imports System.IO

Partial Friend NotInheritable Class DeflateEncoder

    ''' <summary>
    ''' Write-only stream front end; once Close has run, Write and Flush throw through CheckFlushed,
    ''' while the seek and length members always throw.
    ''' </summary>
    Public NotInheritable Class DeflateOutputStream
        Inherits Stream
        Implements IDisposable

        ''' <summary>
        ''' Staging size; a single Write of at least this many bytes skips the staging buffer and is
        ''' encoded straight from the caller's array.
        ''' </summary>
        Private Const kBufferSize As Integer = 1024 * 8

        Private mBaseStream As Stream
        Private mLeaveOpen As Boolean
        ''' <summary>
        ''' Cleared by the first Close, so the final block is written only once however often Close
        ''' or Dispose is called.
        ''' </summary>
        Private mIsOpen As Boolean
        ''' <summary>
        ''' Holds the bit-level and match-history state that carries over between blocks; it writes
        ''' to the same target stream.
        ''' </summary>
        Private mDeflater As BlockWriter

        Private mBuffer As Byte()
        ''' <summary>
        ''' Number of pending bytes at the front of mBuffer, kept between 0 and kBufferSize.
        ''' </summary>
        Private mLength As Integer

        Public Sub New(ByVal target As Stream)
            Me.New(target, False)
        End Sub

        ''' <summary>
        ''' Nothing is written here, because DEFLATE output has no stream header; the first bytes
        ''' reach the target when a block is encoded.
        ''' </summary>
        Public Sub New(ByVal target As Stream, ByVal leaveOpen As Boolean)

            If target Is Nothing = True Then
                Throw New ArgumentNullException
            End If

            mBaseStream = target
            mLeaveOpen = leaveOpen
            mIsOpen = True
            mBuffer = New Byte(kBufferSize - 1) {}
            mDeflater = New BlockWriter(target)

        End Sub

        Public ReadOnly Property BaseStream As Stream
            Get
                Return mBaseStream
            End Get
        End Property

        Public Overrides ReadOnly Property CanSeek As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides ReadOnly Property CanRead As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides ReadOnly Property CanWrite As Boolean
            Get
                Return True
            End Get
        End Property

        Public Overrides ReadOnly Property Length As Long
            Get
                Throw New NotImplementedException
            End Get
        End Property

        Public Overrides Property Position As Long
            Get
                Throw New NotImplementedException
            End Get
            Set(value As Long)
                Throw New NotImplementedException
            End Set
        End Property

        Public Overrides Function Seek(ByVal offset As Long, ByVal origin As System.IO.SeekOrigin) As Long
            Throw New NotImplementedException
        End Function

        Public Overrides Sub SetLength(ByVal value As Long)
            Throw New NotImplementedException
        End Sub

        Private Sub CheckFlushed()
            If mIsOpen = False Then
                Throw New InvalidOperationException("Stream is closed.")
            End If
        End Sub

        Public Overrides Function Read(ByVal buffer() As Byte, ByVal offset As Integer, ByVal count As Integer) As Integer
            Throw New NotSupportedException
        End Function

        ''' <summary>
        ''' Small writes accumulate in mBuffer and become one block when it fills; large writes are
        ''' cut into blocks of at most MaxBlockSize. For example, with 6000 bytes pending, a
        ''' 3000-byte write first flushes those 6000 as a block and then buffers the 3000.
        ''' </summary>
        Public Overrides Sub Write(ByVal buffer() As Byte, ByVal offset As Integer, ByVal count As Integer)

            If count < 0 OrElse _
               count > buffer.Length Then

                Throw New ArgumentOutOfRangeException("count")
            End If

            If offset < 0 OrElse _
               offset > buffer.Length Then

                Throw New ArgumentOutOfRangeException("offset")
            End If

            If offset + count > buffer.Length Then
                Throw New ArgumentException("offset + count out of buffer")
            End If

            Call CheckFlushed()

            ' Pending bytes are encoded before the new ones, so output order matches input order
            ' even when the new data bypasses the buffer.
            If mLength + count > kBufferSize Then
                Call FlushBuffer()
            End If

            If count >= kBufferSize Then

                Dim offset_ As Integer = 0

                ' A 70000-byte write becomes blocks of 32768, 32768 and 4464 bytes, because
                ' WriteBlock rejects anything larger than MaxBlockSize.
                While count - offset_ > BlockWriter.MaxBlockSize
                    Call mDeflater.WriteBlock(buffer, offset + offset_, BlockWriter.MaxBlockSize, False)
                    offset_ += BlockWriter.MaxBlockSize
                End While

                Call mDeflater.WriteBlock(buffer, offset + offset_, count - offset_, False)

            Else

                Call Array.Copy(buffer, offset, mBuffer, mLength, count)
                mLength += count

                ' Only an exactly full buffer is flushed here; any overflow case was already
                ' handled by the flush above.
                If mLength = kBufferSize Then
                    Call FlushBuffer()
                End If
            End If

        End Sub

        Private Sub FlushBuffer()

            If mLength > 0 Then
                Call mDeflater.WriteBlock(mBuffer, 0, mLength, False)
                mLength = 0
            End If

        End Sub

        ''' <summary>
        ''' Encodes pending data as a non-final block, then adds an empty stored block. Its LEN/NLEN
        ''' fields leave the bit writer byte-aligned with nothing held back, so every bit written so
        ''' far reaches the target before it is flushed.
        ''' </summary>
        Public Overrides Sub Flush()

            Call CheckFlushed()

            If mLength > 0 Then
                Call FlushBuffer()
            End If

            Call mDeflater.WriteEmptyBlock(True, False)

            Call BaseStream.Flush()

        End Sub

        ''' <summary>Flush the rest pending data.</summary>
        Private Sub FlushBase()

            If mLength > 0 Then
                Call mDeflater.WriteBlock(mBuffer, 0, mLength, True)
            Else
                Call mDeflater.WriteEmptyBlock(False, True)
            End If

        End Sub

        ''' <summary>
        ''' The final block is written before the target is closed, because closing first would lose
        ''' the last bits. mBuffer and mDeflater are released, so no further writes are possible.
        ''' </summary>
        Private Sub DisposeStream() Implements IDisposable.Dispose

            If mIsOpen = True Then

                Call FlushBase()

                mBuffer = Nothing

                mDeflater = Nothing

                If mLeaveOpen = False Then
                    mBaseStream.Close()
                    mBaseStream = Nothing
                End If

                mIsOpen = False

            End If

            ' Runs on every call, including repeated Close calls after the stream is already shut.
            MyBase.Close()

        End Sub

        Public Overrides Sub Close()
            Call DisposeStream()
        End Sub

    End Class

    Partial Private NotInheritable Class BlockWriter

        ''' <summary>
        ''' Largest chunk WriteBlock accepts; it also matches the window that LazyMatcher keeps
        ''' behind each block, and fits the 16-bit LEN field of a stored block.
        ''' </summary>
        Public Const MaxBlockSize As Integer = 32768

        Private mBase As Stream
        Private mWriter As BitWriter
        Private mMatcher As LazyMatcher

        Public Sub New(ByVal target As Stream)
            mBase = target
            mWriter = New BitWriter(target)
            mMatcher = New LazyMatcher()
        End Sub

        Public ReadOnly Property Output() As Stream
            Get
                Return mBase
            End Get
        End Property

        ''' <summary>
        ''' Tallies how often each literal/length symbol (0-285) and distance symbol (0-29) occurs,
        ''' and the total extra bits, from the flat symbol list. A literal takes one entry; a match
        ''' takes four: length code, length extra value, distance code, distance extra value. Each
        ''' match also has two entries in _extraBits.
        ''' </summary>
        Friend Sub CountFrequencies(ByVal block As SymbolBuffer, ByRef litFreq() As Integer, ByRef distFreq() As Integer, ByRef extraBits As Integer)

            litFreq = New Integer(285) {}
            distFreq = New Integer(29) {}
            extraBits = 0

            Dim index As Integer = 0
            Dim extra As Integer = 0

            While index < block._symbols.Count

                Dim code As Integer = CInt(block._symbols(index))

                ' Codes up to 256 are literals or the end-of-block marker; higher codes start a
                ' four-entry match, whose distance code sits two entries later.
                If code <= 256 Then
                    litFreq(code) += 1
                    index += 1
                Else
                    litFreq(code) += 1
                    distFreq(CInt(block._symbols(index + 2))) += 1
                    index += 4
                    extraBits += CInt(block._extraBits(extra)) + CInt(block._extraBits(extra + 1))
                    extra += 2
                End If

            End While

        End Sub

        ''' <summary>
        ''' A stored empty block writes header bits 00, pads to a byte, then LEN 0 and NLEN 65535. A
        ''' fixed empty block writes header bits 01 and only the fixed code for symbol 256.
        ''' </summary>
        Public Sub WriteEmptyBlock(ByVal stored As Boolean, ByVal finalBlock As Boolean)

            Call mWriter.WriteBit(finalBlock)

            If stored = True Then
                Call mWriter.WriteBits(0, 2)
                Call mWriter.AlignToByte()
                Call mWriter.WriteBits(0, 16)
                Call mWriter.WriteBits(65535, 16)
            Else
                Call mWriter.WriteBits(1, 2)
                Dim endCode As ValuePair = DeflateTables.FixedLiteralCodes(256)
                Call mWriter.WriteCode(endCode.FirstValue, endCode.SecondValue)
            End If

            If finalBlock = True Then
                Call mWriter.AlignToByte()
            End If

        End Sub

        ''' <summary>
        ''' Encodes one chunk of at most MaxBlockSize bytes. The chunk is tokenized, symbol
        ''' frequencies are counted, and the cheapest of stored, fixed or dynamic coding is chosen
        ''' from bit-count estimates. The 3-bit block header is the same for all three types, so it
        ''' is left out of the comparison.
        ''' </summary>
        Public Sub WriteBlock(ByVal buffer() As Byte, ByVal offset As Integer, ByVal count As Integer, ByVal finalBlock As Boolean)

            If count > MaxBlockSize Then
                Throw New ArgumentOutOfRangeException
            End If

            Dim block As SymbolBuffer = mMatcher.Tokenize(buffer, offset, count)

            If block Is Nothing Then
                Throw New InvalidOperationException
            End If

            ' _uncompressedLength grows by 1 per literal and by the full length per match, so
            ' equality proves the symbols cover exactly count bytes.
            If block._uncompressedLength <> count Then
                Throw New InvalidOperationException
            End If

            ' The end-of-block symbol 256 is appended before counting, so it receives a code in
            ' the dynamic tree and is emitted by WriteSymbols.
            Call block.AddEndBlock()

            Dim litFreq() As Integer = Nothing, distFreq() As Integer = Nothing, extraBits As Integer
            Call CountFrequencies(block, litFreq, distFreq, extraBits)

            Dim litLengths() As Integer = DeflateTables.CodeLengths(litFreq)
            Dim distLengths() As Integer = DeflateTables.CodeLengths(distFreq)

            ' Stored cost counts 4 bytes of LEN/NLEN plus the raw data, plus the padding after the
            ' header needed to reach a byte boundary.
            Dim storedLength As Integer = (4 + count) * 8

            ' With 5 free bits in the current byte (3 bits used), the header takes 3 and adds 2
            ' bits of padding. With only 1 free bit, the header spills into the next byte and
            ' needs 5 + 1 = 6 padding bits. With 0 free bits, the header plus 5 padding bits fill
            ' a new byte.
            If mWriter.UnusedBits < 3 Then
                storedLength += 5 + mWriter.UnusedBits
            Else
                storedLength += mWriter.UnusedBits - 3
            End If

            ' The dynamic estimate leaves out the tree header at this point; the header cost is
            ' computed further down only when fixed coding has not already won.
            Dim dynamicLength As Integer = DeflateTables.CodedBits(litLengths, litFreq) + DeflateTables.CodedBits(distLengths, distFreq) + extraBits
            Dim fixedLength As Integer = DeflateTables.FixedCodedBits(litFreq, distFreq) + extraBits

            ' Fixed is kept when it is no larger than dynamic, or when stored is no larger than
            ' dynamic. For example, with fixed 700 and dynamic 800, useFixed is True.
            Dim useFixed As Boolean = (fixedLength <= dynamicLength) OrElse ((storedLength > dynamicLength) = False)

            If useFixed = False Then

                Dim totalLength As Integer = dynamicLength + GetDynamicHeaderLength(litLengths, distLengths)
                useFixed = (fixedLength <= totalLength) OrElse ((storedLength > totalLength) = False)

            End If

            ' Stored is used only when useFixed is also True. For example, with stored 500, fixed
            ' 600 and dynamic 800, the block is stored; had dynamic (with header) won instead, the
            ' block would be dynamic even if stored were smaller.
            Dim useStored As Boolean = (storedLength < fixedLength)

            Call mWriter.WriteBit(finalBlock)

            If useStored = True AndAlso useFixed = True Then

                Call mWriter.WriteBits(0, 2)
                Call mWriter.AlignToByte()

                ' NLEN is the one's complement of LEN in 16 bits; for count 5 it is 65530.
                Dim nlen As Integer = (Not count) And 65535

                Call mWriter.WriteBits(count, 16)
                Call mWriter.WriteBits(nlen, 16)
                ' After the two 16-bit fields the bit buffer is empty, so WriteStored can put raw
                ' bytes straight on the output stream without breaking bit order.
                Call mWriter.AlignToByte()

                Call WriteStored(buffer, offset, count)

            Else

                Dim litCodes() As ValuePair
                Dim distCodes() As ValuePair

                If useFixed = True Then
                    Call mWriter.WriteBits(1, 2)
                    litCodes = DeflateTables.FixedLiteralCodes
                    distCodes = DeflateTables.FixedDistanceCodes
                Else
                    ' Block type 2 is followed by the tree description, and then the data is coded
                    ' with canonical codes built from the same lengths that were just written.
                    Call mWriter.WriteBits(2, 2)
                    Call WriteTrees(litLengths, distLengths)
                    litCodes = DeflateTables.CanonicalCodes(litLengths)
                    distCodes = DeflateTables.CanonicalCodes(distLengths)
                End If

                Call WriteSymbols(block, litCodes, distCodes)

            End If

            ' A final block ends on a byte boundary, so its last partial byte is written out.
            If finalBlock = True Then
                Call mWriter.AlignToByte()
            End If

        End Sub

        ''' <summary>
        ''' Walks the same layout as CountFrequencies. For a match, the length code and its extra
        ''' value come first, then the distance code and its extra value. _extraBits is read one
        ''' entry per half-match, so extra advances twice per match.
        ''' </summary>
        Private Sub WriteSymbols(ByVal block As SymbolBuffer, ByVal litCodes() As ValuePair, ByVal distCodes() As ValuePair)

            Dim index As Integer = 0
            Dim extra As Integer = 0

            While index < block._symbols.Count

                Dim symbol As Integer = CInt(block._symbols(index))

                If symbol <= 256 Then
                    Dim literal As ValuePair = litCodes(symbol)
                    Call mWriter.WriteCode(literal.FirstValue, literal.SecondValue)
                    index += 1
                Else
                    Dim code As ValuePair = litCodes(symbol)
                    Call mWriter.WriteCode(code.FirstValue, code.SecondValue)

                    ' Codes whose extra-bit count is zero write nothing after the code.
                    If CInt(block._extraBits(extra)) > 0 Then
                        Call mWriter.WriteBits(CInt(block._symbols(index + 1)), CInt(block._extraBits(extra)))
                    End If

                    index += 2
                    extra += 1

                    code = distCodes(CInt(block._symbols(index)))
                    Call mWriter.WriteCode(code.FirstValue, code.SecondValue)

                    If CInt(block._extraBits(extra)) > 0 Then
                        Call mWriter.WriteBits(CInt(block._symbols(index + 1)), CInt(block._extraBits(extra)))
                    End If

                    index += 2
                    extra += 1
                End If

            End While

        End Sub

        ''' <summary>
        ''' Bypasses BitWriter, which is valid only while its bit buffer is empty, as it is right
        ''' after the LEN/NLEN fields.
        ''' </summary>
        Private Sub WriteStored(ByVal buffer() As Byte, ByVal offset As Integer, ByVal count As Integer)
            Output.Write(buffer, offset, count)
        End Sub

        ''' <summary>
        ''' Writes the dynamic block header. The header holds the literal and distance counts, the
        ''' code-length code lengths in their fixed order, and then both length tables run-length
        ''' coded with the code-length alphabet 0-18.
        ''' </summary>
        Private Sub WriteTrees(ByVal litLengths() As Integer, ByVal distLengths() As Integer)

            Dim blFreq() As Integer = New Integer(18) {}

            Dim litCount As Integer = 286

            ' Trailing zero lengths are trimmed, but at least 257 literal codes (through
            ' end-of-block) and 1 distance code remain, because the header stores these counts
            ' minus 257 and minus 1.
            While litCount > 257 AndAlso litLengths(litCount - 1) = 0
                litCount -= 1
            End While

            Dim distCount As Integer = 30

            While distCount > 1 AndAlso distLengths(distCount - 1) = 0
                distCount -= 1
            End While

            ' Literal and distance lengths are run-length coded as one sequence, so a run of zeros
            ' may cross from one table into the other.
            Dim allLengths As Integer() = New Integer(litCount + distCount - 1) {}
            Call Array.Copy(litLengths, 0, allLengths, 0, litCount)
            Call Array.Copy(distLengths, 0, allLengths, litCount, distCount)

            ' runs holds code-length symbols. A symbol of 16, 17 or 18 is followed by one entry
            ' with its repeat value, and that entry is skipped when counting frequencies.
            Dim runs() As Integer = DeflateTables.CodeLengthRuns(allLengths, 0, allLengths.Length)
            Dim c As Integer = 0

            While c < runs.Length

                blFreq(runs(c)) += 1

                If runs(c) >= 16 Then
                    c += 1
                End If

                c += 1

            End While

            ' Code-length code lengths are stored in 3-bit fields below, so none may exceed 7.
            Dim blLengths() As Integer = DeflateTables.CodeLengths(blFreq, 7)
            Dim blOrder() As Integer = DeflateTables.CodeLengthOrder
            Dim blCount As Integer = 19

            ' The lengths are sent in CodeLengthOrder, so trailing zeros are trimmed in that
            ' order, keeping at least 4 because the count is stored minus 4.
            While blCount > 4 AndAlso blLengths(blOrder(blCount - 1)) = 0
                blCount -= 1
            End While

            Dim lit_count As Integer = litCount - 257
            Dim dist_count As Integer = distCount - 1
            Dim bl_count As Integer = blCount - 4
            Dim blCodes() As ValuePair = DeflateTables.CanonicalCodes(blLengths)

            ' HLIT, HDIST and HCLEN take 5, 5 and 4 bits, which gives the 14 used in
            ' GetDynamicHeaderLength.
            Call mWriter.WriteBits(lit_count, 5)
            Call mWriter.WriteBits(dist_count, 5)
            Call mWriter.WriteBits(bl_count, 4)

            For k As Integer = 0 To blCount - 1
                Call mWriter.WriteBits(blLengths(blOrder(k)), 3)
            Next k

            Dim index As Integer = 0

            While index < runs.Length

                Dim symbol As Integer = runs(index)
                Dim code As ValuePair = blCodes(symbol)
                Call mWriter.WriteCode(code.FirstValue, code.SecondValue)

                If symbol >= 16 Then
                    index += 1
                    ' The value after a repeat symbol goes out as plain extra bits, with the width
                    ' set by the symbol.
                    Call mWriter.WriteBits(runs(index), DeflateTables.RunExtraBits(symbol))
                End If

                index += 1

            End While

        End Sub

        ''' <summary>
        ''' Estimates the dynamic header size in bits for comparison only. It builds the run-length
        ''' codes for the literal and distance tables separately, then adds 14 bits of counts, 3
        ''' bits per sent code-length length, the coded run symbols and their extra bits.
        ''' </summary>
        Private Function GetDynamicHeaderLength(ByVal litLengths() As Integer, ByVal distLengths() As Integer) As Integer

            Dim blFreq() As Integer = New Integer(18) {}
            Dim extraBits As Integer = 0

            Dim litCount As Integer = 286

            While litCount > 257 AndAlso litLengths(litCount - 1) = 0
                litCount -= 1
            End While

            Dim litRuns() As Integer = DeflateTables.CodeLengthRuns(litLengths, 0, litCount)
            Dim index As Integer = 0

            While index < litRuns.Length

                blFreq(litRuns(index)) += 1

                If litRuns(index) >= 16 Then
                    extraBits += DeflateTables.RunExtraBits(litRuns(index))
                    index += 1
                End If

                index += 1

            End While

            Dim distCount As Integer = 30

            While distCount > 1 AndAlso distLengths(distCount - 1) = 0
                distCount -= 1
            End While

            Dim distRuns() As Integer = DeflateTables.CodeLengthRuns(distLengths, 0, distCount)
            Dim index2 As Integer = 0

            While index2 < distRuns.Length

                blFreq(distRuns(index2)) += 1

                If distRuns(index2) >= 16 Then
                    extraBits += DeflateTables.RunExtraBits(distRuns(index2))
                    index2 += 1
                End If

                index2 += 1

            End While

            Dim blLengths() As Integer = DeflateTables.CodeLengths(blFreq)
            Dim blBits As Integer = DeflateTables.CodedBits(blFreq, blLengths)
            Dim blOrder() As Integer = DeflateTables.CodeLengthOrder
            Dim blCount As Integer = 19

            While blCount > 4 AndAlso blLengths(blOrder(blCount - 1)) = 0
                blCount -= 1
            End While

            ' 14 covers the 5 + 5 + 4 bits of the three count fields.
            Return 14 + blCount * 3 + blBits + extraBits

        End Function

    End Class

    ''' <summary>
    ''' Match-search tuning read by LazyMatcher: GoodLength, MaxLazy, NiceLength and MaxChain.
    ''' </summary>
    Private NotInheritable Class DeflateConfig

        Public Shared ReadOnly DefaultConfig As DeflateConfig

        Public GoodLength As Integer
        Public MaxLazy As Integer
        Public NiceLength As Integer
        Public MaxChain As Integer

        ''' <summary>
        ''' The defaults limit a search to 256 chain candidates, stop it at a 128-byte match, skip
        ''' the lazy look-ahead for matches of 32 or more, and shrink the search budget once a match
        ''' reaches 8 bytes.
        ''' </summary>
        Shared Sub New()

            Dim config As New DeflateConfig()
            config.GoodLength = 8
            config.MaxLazy = 32
            config.NiceLength = 128
            config.MaxChain = 256
            DefaultConfig = config

        End Sub

    End Class

    ''' <summary>
    ''' Turns each chunk into symbols, keeping up to 32768 earlier bytes in the window so that
    ''' matches can reach back into previous blocks.
    ''' </summary>
    Private NotInheritable Class LazyMatcher

        ''' <summary>Maximum length of a match.</summary>
        Private Const kMaxMatch As Integer = 258

        ''' <summary>Window size kept behind the current block.</summary>
        Private Const kWindowSize As Integer = 32768

        Private mWindow As SlidingWindow
        Private mChain As HashChain
        Private mConfig As DeflateConfig
        ''' <summary>
        ''' Window index up to which positions have been entered into mChain; positions from here on
        ''' still need hashing before they can be searched.
        ''' </summary>
        Private mHashed As Integer

        Friend Sub New()
            Me.New(DeflateConfig.DefaultConfig)
        End Sub

        Friend Sub New(ByVal settings As DeflateConfig)

            mConfig = settings
            ' The window holds twice the history size, so a full history plus one maximum-size
            ' block always fit before a discard is needed.
            mWindow = New SlidingWindow(65536)
            mChain = New HashChain(kWindowSize)
            mHashed = 0

        End Sub

        Friend ReadOnly Property Config() As DeflateConfig
            Get
                Return mConfig
            End Get
        End Property

        ''' <summary>
        ''' Appends the chunk after the retained history and catches up the hash chain for unhashed
        ''' positions before it. It then tokenizes only the new bytes, with window index start as
        ''' block position 0.
        ''' </summary>
        Public Function Tokenize(ByVal buffer() As Byte, ByVal offset As Integer, ByVal count As Integer) As SymbolBuffer

            Dim needed As Integer = mWindow.Used + count
            Dim windowCapacity As Integer = mWindow.Capacity

            ' WriteBlock limits count to 32768, so overflow happens only when more than 32768
            ' bytes are held. For example, Used 50000 and count 20000 give dropped 17232, which
            ' leaves exactly 32768 bytes of history and start 32768.
            If needed > windowCapacity Then

                Dim dropped As Integer = mWindow.Used - kWindowSize
                Call mWindow.Discard(dropped)

                ' mHashed is shifted down with the window. If it pointed into the dropped part,
                ' the chain's position counter is advanced past the unhashed positions so it stays
                ' in step with window positions.
                If mHashed >= dropped Then
                    mHashed -= dropped
                Else
                    Call mChain.Advance(dropped - mHashed)
                    mHashed = 0
                End If

            End If

            Dim start As Integer = mWindow.Used

            Call mWindow.Append(buffer, offset, count)

            ' Positions at the end of the previous chunk were skipped because hashing reads three
            ' bytes; now that the following bytes exist, they are inserted.
            If mHashed < start Then
                Call mChain.Skip(mWindow.Data, mHashed, start - mHashed)
            End If

            Dim block As SymbolBuffer

            ' A NiceLength of zero or less switches to literal-only output, with no searching.
            If Config.NiceLength > 0 Then
                block = TokenizeLazy(mChain, mWindow.Data, start, count, mHashed)
            Else
                block = TokenizeLiterals(mWindow.Data, start, count)
            End If

            Return block

        End Function

        Private Function TokenizeLiterals(ByVal data() As Byte, ByVal start As Integer, ByVal count As Integer) As SymbolBuffer

            Dim block As New SymbolBuffer()
            ' Capacity of count + 1 leaves room for the end-of-block symbol that WriteBlock
            ' appends.
            block._symbols.Capacity = count + 1

            Dim index As Integer = 0

            While index < count
                Call block.AddLiteral(data(start + index))
                index += 1
            End While

            Return block

        End Function

        ''' <summary>
        ''' Greedy matching with one step of lazy look-ahead: before a match at pos is emitted, pos
        ''' + 1 is checked for a longer one. If one is found, a literal is emitted and that longer
        ''' match is carried in pending to the next iteration. Every position visited is inserted
        ''' into the chain or skipped past with Advance, and processedEnd reports the window index
        ''' reached.
        ''' </summary>
        Private Function TokenizeLazy(ByVal chain As HashChain, ByVal data() As Byte, ByVal start As Integer, ByVal count As Integer, ByRef processedEnd As Integer) As SymbolBuffer

            Dim block As New SymbolBuffer()
            Dim pending As Object = Nothing
            Dim pos As Integer = 0

            ' Lookup and Insert hash three bytes, so the last two bytes of the chunk are never
            ' hashed here.
            While pos < count - 2

                Dim cursor As HashChain.ChainCursor = chain.Lookup(data, start + pos)

                If cursor IsNot Nothing Then

                    Dim current As Object

                    ' A match saved by the previous look-ahead is reused instead of searching
                    ' again, since pos has moved to exactly where it was found.
                    If pending IsNot Nothing Then
                        current = pending
                        pending = Nothing
                    Else
                        current = FindLongestMatch(data, start, count, pos, cursor, 3)
                    End If

                    Dim found As Match = DirectCast(current, Match)
                    Dim useMatch As Boolean = found.Length >= 3

                    ' The look-ahead runs only when pos + 1 still has three bytes to hash and the
                    ' current match is shorter than MaxLazy.
                    If useMatch = True AndAlso pos < count - 3 AndAlso found.Length < mConfig.MaxLazy Then

                        Dim nextCursor As HashChain.ChainCursor = chain.Lookup(data, start + pos + 1)

                        If nextCursor IsNot Nothing Then

                            ' A minimum of found.Length + 1 makes the search reject any candidate
                            ' that cannot beat the current match.
                            Dim nextFound As Match = FindLongestMatch(data, start, count, pos + 1, nextCursor, found.Length + 1)

                            If nextFound.Length > found.Length Then
                                pending = nextFound
                                useMatch = False
                            End If

                        End If

                    End If

                    If useMatch = True Then

                        ' found.Distance holds the match start relative to the block, so pos minus
                        ' it gives the backward distance. For example, pos 100 and cursor distance
                        ' 40 give match start 60 and AddMatch(40, ...).
                        Call block.AddMatch(pos - found.Distance, found.Length)
                        Call chain.Insert(data, start + pos)
                        pos += found.Length
                        ' Only the first position of the match is inserted; Advance moves the
                        ' chain counter over the other Length - 1 positions without indexing them.
                        Call chain.Advance(found.Length - 1)

                    Else
                        Call block.AddLiteral(data(start + pos))
                        Call chain.Insert(data, start + pos)
                        pos += 1
                    End If

                Else
                    Call block.AddLiteral(data(start + pos))
                    Call chain.Insert(data, start + pos)
                    pos += 1
                End If

            End While

            ' May end past count - 2 when the last match runs to the end of the chunk; Tokenize
            ' uses it to know which positions still need hashing.
            processedEnd = start + pos

            While pos < count
                Call block.AddLiteral(data(start + pos))
                pos += 1
            End While

            Return block

        End Function

        ''' <summary>
        ''' Walks the hash-chain candidates for pos and returns the longest match, capped at
        ''' kMaxMatch and at the end of the chunk. The search stops at NiceLength, and the chain
        ''' budget is cut whenever the best match reaches GoodLength.
        ''' </summary>
        Private Function FindLongestMatch(ByVal data() As Byte, ByVal start As Integer, ByVal count As Integer, ByVal pos As Integer, ByVal cursor As HashChain.ChainCursor, ByVal minLength As Integer) As Match

            Dim maxChain As Integer = mConfig.MaxChain
            Dim bestLength As Integer = 0
            Dim bestPosition As Integer = -1
            Dim chainLength As Integer = 0
            Dim checkAt As Integer = minLength - 1
            Dim scan As Integer = start + pos

            While cursor.MoveNext()

                Dim matchLength As Integer = 0
                ' matchPos may be negative, which points into the history held before the block in
                ' the window.
                Dim matchPos As Integer = pos - cursor.Distance

                If pos + checkAt >= count Then
                    Exit While
                End If

                Dim candidate As Integer = start + matchPos

                ' Quick reject: a candidate that differs at checkAt cannot beat the best so far,
                ' so the full comparison is skipped.
                If data(candidate + checkAt) = data(scan + checkAt) Then

                    While matchLength < kMaxMatch AndAlso pos + matchLength < count AndAlso data(candidate + matchLength) = data(scan + matchLength)
                        matchLength += 1
                    End While

                    If matchLength >= bestLength Then

                        bestLength = matchLength
                        ' After a new best of length L, later candidates must match at offset L,
                        ' so only strictly longer matches pass the quick check.
                        checkAt = matchLength
                        bestPosition = matchPos

                        If bestLength >= mConfig.NiceLength Then
                            Exit While
                        End If

                    End If

                    ' Each qualifying candidate quarters the budget, so 256 falls to 64, 16, 4, 1
                    ' and then 0, which ends the walk at the next check.
                    If bestLength >= mConfig.GoodLength Then
                        maxChain >>= 2
                    End If

                End If

                chainLength += 1
                If chainLength >= maxChain Then
                    Exit While
                End If

            End While

            ' A Length of 0 with Distance -1 means no candidate matched at checkAt.
            Dim result As New Match()
            result.Length = bestLength
            result.Distance = bestPosition
            Return result

        End Function

        ''' <summary>
        ''' Distance holds the match's start position relative to the block, not the backward
        ''' distance; TokenizeLazy converts it.
        ''' </summary>
        Friend Structure Match
            Public Distance As Integer
            Public Length As Integer
        End Structure

    End Class

    ''' <summary>
    ''' Indexes window positions by the hash of their next three bytes. Positions are numbered by a
    ''' running counter, mCount. Each of the 256 buckets keeps its newest position, and a circular
    ''' link table records how far back the previous position with the same hash lies.
    ''' </summary>
    Private NotInheritable Class HashChain

        ''' <summary>
        ''' Once mCount reaches this value, all stored positions are shifted down so the counter
        ''' never grows without bound.
        ''' </summary>
        Private Const kRebaseLimit As Integer = 16777216
        Private Const kHashSize As Integer = 256
        Private Const kEmptyHead As UShort = 65535
        Private Const kNoLink As UShort = 0

        Private mSize As Integer
        ''' <summary>
        ''' Indexed by position Mod mSize; each entry is the gap back to the previous position in
        ''' the same bucket, with 0 ending the chain.
        ''' </summary>
        Private mLinks As UShort()
        ''' <summary>
        ''' The newest position per bucket, or kEmptyHead when the bucket has not been used.
        ''' </summary>
        Private mHeads As Integer()
        ''' <summary>
        ''' Position number the next Insert will take; Lookup measures distances from it.
        ''' </summary>
        Private mCount As Integer

        Friend Sub New(ByVal size As Integer)

            mSize = size
            mLinks = New UShort(mSize - 1) {}
            mHeads = New Integer(kHashSize - 1) {}

            For i As Integer = 0 To kHashSize - 1
                mHeads(i) = kEmptyHead
            Next i

        End Sub

        ''' <summary>
        ''' Returns a cursor for earlier positions sharing the hash at index, or Nothing when the
        ''' bucket is empty or its newest entry is more than mSize positions back. It must be called
        ''' before Insert at the same index so that distances are positive.
        ''' </summary>
        Friend Function Lookup(ByVal data() As Byte, ByVal index As Integer) As ChainCursor

            Dim hash As Integer = GetHash(data, index)

            If mHeads(hash) = kEmptyHead Then
                Return Nothing
            End If

            If mCount - mHeads(hash) > mSize Then
                Return Nothing
            End If

            Return New ChainCursor(Me, mCount - mHeads(hash))

        End Function

        Friend Sub Insert(ByVal data() As Byte, ByVal index As Integer)

            Dim hash As Integer = GetHash(data, index)
            Dim slot As Integer = mCount Mod mSize

            ' A link is stored only if the previous entry is within mSize positions, because older
            ' slots may already hold other positions and the gap must fit a UShort.
            If mHeads(hash) = kEmptyHead OrElse mCount - mHeads(hash) >= mSize Then
                mLinks(slot) = kNoLink
            Else
                mLinks(slot) = CUShort(mCount - mHeads(hash))
            End If

            mHeads(hash) = mCount

            mCount += 1

            If mCount < kRebaseLimit Then
                Return
            End If

            ' The shift is a multiple of mSize, so slot indexes (position Mod mSize) stay the
            ' same. With mSize 32768 and mCount 16777216, the shift is 16744448 and mCount becomes
            ' 32768; heads older than the shift become 0.
            Dim shift As Integer = mCount - mSize
            shift -= shift Mod mSize

            For i As Integer = 0 To mHeads.Length - 1
                If mHeads(i) >= shift Then
                    mHeads(i) -= shift
                Else
                    mHeads(i) = 0
                End If
            Next i

            mCount -= shift

        End Sub

        ''' <summary>
        ''' Inserts count consecutive positions starting at index; each insert reads up to index +
        ''' 2.
        ''' </summary>
        Friend Sub Skip(ByVal data() As Byte, ByVal index As Integer, ByVal count As Integer)

            For i As Integer = 0 To count - 1
                Call Insert(data, index + i)
            Next i

        End Sub

        ''' <summary>
        ''' Moves the position counter without indexing, leaving the link slots of the passed
        ''' positions unchanged.
        ''' </summary>
        Friend Sub Advance(ByVal count As Integer)
            mCount += count
        End Sub

        ''' <summary>
        ''' The sum of the three bytes, kept in 8 bits; for bytes 200, 100 and 10 this gives 310 And
        ''' 255 = 54.
        ''' </summary>
        Private Shared Function GetHash(ByVal data() As Byte, ByVal index As Integer) As Integer
            Return (CInt(data(index)) + data(index + 1) + data(index + 2)) And &HFF
        End Function

        ''' <summary>
        ''' Walks one bucket from newest to oldest, giving each candidate's distance back from the
        ''' owner's mCount. Distances are measured from the owner's live counter, so a cursor is
        ''' valid only until the next Insert or Advance on that chain.
        ''' </summary>
        Friend NotInheritable Class ChainCursor

            Private mOwner As HashChain
            Private mDistance As Integer
            Private mState As Integer

            Friend Sub New(ByVal owner As HashChain, ByVal startDistance As Integer)
                mOwner = owner
                mDistance = startDistance
            End Sub

            Friend ReadOnly Property Distance() As Integer
                Get
                    Return mDistance
                End Get
            End Property

            ''' <summary>
            ''' The first call yields the bucket head itself. Later calls follow links until one is
            ''' 0 or the total distance exceeds the chain size, and after that the cursor always
            ''' returns False.
            ''' </summary>
            Friend Function MoveNext() As Boolean

                If mState = 0 Then
                    mState = 1
                    Return True
                End If

                If mState <> 1 Then
                    Return False
                End If

                ' Reads the link stored in the slot of the current candidate's position, mCount -
                ' mDistance.
                Dim link As UShort = mOwner.mLinks((mOwner.mCount - mDistance) Mod mOwner.mSize)

                If link = 0 Then
                    mState = 2
                    Return False
                End If

                mDistance += link

                If mDistance > mOwner.mSize Then
                    mState = 2
                    Return False
                End If

                Return True

            End Function

        End Class

    End Class

    ''' <summary>
    ''' Fixed-size byte buffer holding history followed by the current chunk. Data exposes the array
    ''' itself, so indexes into it change after Discard.
    ''' </summary>
    Private NotInheritable Class SlidingWindow

        Private mCapacity As Integer
        Private mData As Byte()
        Private mUsed As Integer

        Public Sub New(ByVal size As Integer)

            mCapacity = size
            mData = New Byte(size - 1) {}
            mUsed = 0

        End Sub

        Public ReadOnly Property Data() As Byte()
            Get
                Return mData
            End Get
        End Property

        Public ReadOnly Property Capacity() As Integer
            Get
                Return mCapacity
            End Get
        End Property

        Public ReadOnly Property Used() As Integer
            Get
                Return mUsed
            End Get
        End Property

        Public Sub Append(ByVal buffer() As Byte, ByVal offset As Integer, ByVal count As Integer)
            Call Array.Copy(buffer, offset, mData, mUsed, count)
            mUsed += count
        End Sub

        ''' <summary>
        ''' Moves the last Used - count bytes to the front; for example, Discard(17232) with Used
        ''' 50000 keeps bytes 17232-49999 as 0-32767.
        ''' </summary>
        Public Sub Discard(ByVal count As Integer)
            Call Array.Copy(mData, count, mData, 0, Used - count)
            mUsed -= count
        End Sub

    End Class

    ''' <summary>
    ''' Flat symbol list for one block: a literal takes one entry, and a match takes four (length
    ''' code, length extra value, distance code, distance extra value). _extraBits holds the two
    ''' extra-bit widths of each match in the same order.
    ''' </summary>
    Private NotInheritable Class SymbolBuffer

        Friend _uncompressedLength As Integer
        Friend _symbols As New ArrayList()
        Friend _extraBits As New ArrayList()

        Public Sub AddLiteral(ByVal value As Byte)
            _symbols.Add(CUShort(value))
            _uncompressedLength += 1
        End Sub

        ''' <summary>
        ''' Accepts only distances 1-32768 and lengths 3-258, the ranges DEFLATE can express, and
        ''' throws otherwise.
        ''' </summary>
        Public Sub AddMatch(ByVal distance As Integer, ByVal length As Integer)

            If distance < 1 OrElse distance > 32768 Then
                Throw New ArgumentOutOfRangeException()
            End If

            If length < 3 OrElse length > 258 Then
                Throw New ArgumentOutOfRangeException()
            End If

            Dim lengthCode As Integer, lengthExtra As Integer, lengthBits As Integer
            Dim distCode As Integer, distExtra As Integer, distBits As Integer

            DeflateTables.EncodeLength(length, lengthCode, lengthExtra, lengthBits)
            DeflateTables.EncodeDistance(distance, distCode, distExtra, distBits)

            _symbols.Add(CUShort(lengthCode))
            _symbols.Add(CUShort(lengthExtra))
            _extraBits.Add(CByte(lengthBits))
            _symbols.Add(CUShort(distCode))
            _symbols.Add(CUShort(distExtra))
            _extraBits.Add(CByte(distBits))

            _uncompressedLength += length

        End Sub

        ''' <summary>
        ''' Adds no uncompressed bytes, so WriteBlock's length check runs before this is called.
        ''' </summary>
        Friend Sub AddEndBlock()
            _symbols.Add(CUShort(256))
        End Sub

    End Class

    ''' <summary>
    ''' Packs bits least-significant first into bytes, as DEFLATE requires. Up to 7 bits are held
    ''' between calls in mBitBuffer.
    ''' </summary>
    Private NotInheritable Class BitWriter

        Private mBitBuffer As UInteger
        Private mBitCount As Integer
        Private mOutput As Stream

        Friend Sub New(ByVal target As Stream)
            mOutput = target
        End Sub

        Friend ReadOnly Property Output() As Stream
            Get
                Return mOutput
            End Get
        End Property

        ''' <summary>
        ''' Free bits left in the current partial byte: 5 when 3 bits are held, 0 when none are
        ''' held.
        ''' </summary>
        Friend ReadOnly Property UnusedBits() As Integer
            Get
                Return (32 - mBitCount) Mod 8
            End Get
        End Property

        Friend Sub WriteBit(ByVal bit As Boolean)
            Call WriteBits(If(bit, 1, 0), 1)
        End Sub

        ''' <summary>
        ''' value is not masked, so it must fit in length bits. For example, with 6 bits held,
        ''' writing 4 bits gives 10 bits; one byte is emitted and 2 bits stay held.
        ''' </summary>
        Friend Sub WriteBits(ByVal value As Integer, ByVal length As Integer)

            Dim bits As UInteger = mBitBuffer Or (CUInt(value) << mBitCount)
            Dim count As Integer = mBitCount + length

            While count >= 8
                Call Output.WriteByte(CByte(bits And &HFFUI))
                bits >>= 8
                count -= 8
            End While

            mBitBuffer = bits
            mBitCount = count

        End Sub

        ''' <summary>
        ''' Huffman codes are defined most-significant bit first but go out least-significant first,
        ''' so the low length bits are reversed; code 6 (110) with length 3 becomes 3 (011).
        ''' </summary>
        Friend Sub WriteCode(ByVal code As Integer, ByVal length As Integer)

            Dim reversed As Integer = 0

            For i As Integer = length - 1 To 0 Step -1
                reversed <<= 1
                reversed = reversed Or (code And 1)
                code >>= 1
            Next i

            Call WriteBits(reversed, length)

        End Sub

        ''' <summary>
        ''' Writes any held bits as one byte, with the unused high bits set to zero.
        ''' </summary>
        Friend Sub AlignToByte()

            If mBitCount > 0 Then
                Call Output.WriteByte(CByte(mBitBuffer And &HFFUI))
                mBitBuffer = 0UI
                mBitCount = 0
            End If

        End Sub

    End Class

End Class
