''' <summary>
''' Huffman trees of one deflate block: literal/length codes and distance codes.
''' </summary>
Friend NotInheritable Class HuffmanTable
    ''' <summary>
    ''' Literal/length tree
    ''' </summary>
    Friend LiteralTree As HuffmanNode
    ''' <summary>
    ''' Distance tree
    ''' </summary>
    Friend DistanceTree As HuffmanNode
End Class

''' <summary>
''' Node of a decoding tree. A code is followed from its most significant bit: 0 goes to
''' ZeroBranch, 1 to OneBranch, until a leaf is reached.
''' </summary>
Friend NotInheritable Class HuffmanNode
    ''' <summary>
    ''' True for a leaf
    ''' </summary>
    Friend IsLeaf As Boolean
    ''' <summary>
    ''' Symbol of a leaf
    ''' </summary>
    Friend Symbol As Integer
    ''' <summary>
    ''' Branch for bit 0
    ''' </summary>
    Friend ZeroBranch As HuffmanNode
    ''' <summary>
    ''' Branch for bit 1
    ''' </summary>
    Friend OneBranch As HuffmanNode
End Class

''' <summary>
''' Tables and code construction of the "deflate" format (rfc1951). A ValuePair holds a code in
''' FirstValue and its length in bits in SecondValue.
''' </summary>
Friend Module DeflateTables

#Region "Tables"
    ''' <summary>
    ''' Base lengths of the length codes 257 to 285
    ''' </summary>
    Private ReadOnly mLengthBase As Integer() = {3, 4, 5, 6, 7, 8, 9, 10, 11, 13, 15, 17, 19, 23, 27, 31, 35, 43, 51, 59, 67, 83, 99, 115, 131, 163, 195, 227, 258}
    ''' <summary>
    ''' Extra bits of the length codes 257 to 285
    ''' </summary>
    Private ReadOnly mLengthExtra As Integer() = {0, 0, 0, 0, 0, 0, 0, 0, 1, 1, 1, 1, 2, 2, 2, 2, 3, 3, 3, 3, 4, 4, 4, 4, 5, 5, 5, 5, 0}

    ''' <summary>
    ''' Base distances of the distance codes 0 to 29
    ''' </summary>
    Friend ReadOnly DistanceBase As Integer() = {1, 2, 3, 4, 5, 7, 9, 13, 17, 25, 33, 49, 65, 97, 129, 193, 257, 385, 513, 769, 1025, 1537, 2049, 3073, 4097, 6145, 8193, 12289, 16385, 24577}
    ''' <summary>
    ''' Extra bits of the distance codes 0 to 29
    ''' </summary>
    Friend ReadOnly DistanceExtra As Integer() = {0, 0, 0, 0, 1, 1, 2, 2, 3, 3, 4, 4, 5, 5, 6, 6, 7, 7, 8, 8, 9, 9, 10, 10, 11, 11, 12, 12, 13, 13}

    ''' <summary>
    ''' Order in which the code length code lengths are sent
    ''' </summary>
    Friend ReadOnly CodeLengthOrder As Integer() = {16, 17, 18, 0, 8, 7, 9, 6, 10, 5, 11, 4, 12, 3, 13, 2, 14, 1, 15}

    ''' <summary>
    ''' Fixed literal/length codes: 0-143 in 8 bits, 144-255 in 9, 256-279 in 7, 280-287 in 8
    ''' </summary>
    Friend ReadOnly FixedLiteralCodes As ValuePair() = FixedCodes(288)
    ''' <summary>
    ''' Fixed distance codes: all 32 in 5 bits
    ''' </summary>
    Friend ReadOnly FixedDistanceCodes As ValuePair() = FixedCodes(32)
    ''' <summary>
    ''' Trees of the fixed codes
    ''' </summary>
    Friend ReadOnly FixedTable As HuffmanTable = BuildTable(FixedLiteralCodes, FixedDistanceCodes)

    Private Function FixedCodes(ByVal count As Integer) As ValuePair()
        Dim lengths As Integer() = New Integer(count - 1) {}
        For i As Integer = 0 To count - 1
            If count = 32 Then
                lengths(i) = 5
            ElseIf i < 144 Then
                lengths(i) = 8
            ElseIf i < 256 Then
                lengths(i) = 9
            ElseIf i < 280 Then
                lengths(i) = 7
            Else
                lengths(i) = 8
            End If
        Next
        Return CanonicalCodes(lengths)
    End Function
#End Region

#Region "Lengths and distances"
    ''' <summary>
    ''' Base length and extra bits of a length symbol (257 to 285).
    ''' </summary>
    Friend Sub LengthBase(ByVal symbol As Integer, ByRef baseLength As Integer, ByRef extraBits As Integer)
        baseLength = mLengthBase(symbol - 257)
        extraBits = mLengthExtra(symbol - 257)
    End Sub

    ''' <summary>
    ''' Length symbol, extra value and extra bits of a match length (3 to 258).
    ''' </summary>
    Friend Sub EncodeLength(ByVal length As Integer, ByRef code As Integer, ByRef extra As Integer, ByRef bits As Integer)
        Dim i As Integer = mLengthBase.Length - 1
        While mLengthBase(i) > length
            i -= 1
        End While
        code = 257 + i
        extra = length - mLengthBase(i)
        bits = mLengthExtra(i)
    End Sub

    ''' <summary>
    ''' Distance code, extra value and extra bits of a match distance (1 to 32768).
    ''' </summary>
    Friend Sub EncodeDistance(ByVal distance As Integer, ByRef code As Integer, ByRef extra As Integer, ByRef bits As Integer)
        Dim i As Integer = DistanceBase.Length - 1
        While DistanceBase(i) > distance
            i -= 1
        End While
        code = i
        extra = distance - DistanceBase(i)
        bits = DistanceExtra(i)
    End Sub
#End Region

#Region "Code construction"
    ''' <summary>
    ''' Canonical codes (rfc1951 3.2.2) of the given code lengths; length 0 means unused.
    ''' </summary>
    Friend Function CanonicalCodes(ByVal lengths As Integer()) As ValuePair()
        Dim codes As ValuePair() = New ValuePair(lengths.Length - 1) {}
        For i As Integer = 0 To lengths.Length - 1
            codes(i).SecondValue = lengths(i)
        Next
        AssignCanonicalCodes(codes)
        Return codes
    End Function

    ''' <summary>
    ''' Fills FirstValue with the canonical code of the length held in SecondValue.
    ''' </summary>
    Friend Sub AssignCanonicalCodes(ByVal codes As ValuePair())
        Dim blCount As Integer() = New Integer(15) {}
        For i As Integer = 0 To codes.Length - 1
            blCount(codes(i).SecondValue) += 1
        Next
        blCount(0) = 0
        ' First code of each length: the codes of one length follow those of the shorter ones.
        Dim nextCode As Integer() = New Integer(15) {}
        Dim code As Integer = 0
        For bits As Integer = 1 To 15
            code = (code + blCount(bits - 1)) << 1
            nextCode(bits) = code
        Next
        For i As Integer = 0 To codes.Length - 1
            Dim length As Integer = codes(i).SecondValue
            If length > 0 Then
                codes(i).FirstValue = nextCode(length)
                nextCode(length) += 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Decoding trees of a literal/length and a distance code set.
    ''' </summary>
    Friend Function BuildTable(ByVal literalCodes As ValuePair(), ByVal distanceCodes As ValuePair()) As HuffmanTable
        Dim table As New HuffmanTable()
        table.LiteralTree = BuildTree(literalCodes)
        table.DistanceTree = BuildTree(distanceCodes)
        Return table
    End Function

    ''' <summary>
    ''' Decoding tree of a code set. Symbols with length 0 get no leaf, so their bits lead to a
    ''' missing branch.
    ''' </summary>
    Friend Function BuildTree(ByVal codes As ValuePair()) As HuffmanNode
        Dim root As New HuffmanNode()
        For symbol As Integer = 0 To codes.Length - 1
            Dim length As Integer = codes(symbol).SecondValue
            If length > 0 Then
                Dim node As HuffmanNode = root
                For bit As Integer = length - 1 To 0 Step -1
                    If ((codes(symbol).FirstValue >> bit) And 1) = 1 Then
                        If node.OneBranch Is Nothing Then node.OneBranch = New HuffmanNode()
                        node = node.OneBranch
                    Else
                        If node.ZeroBranch Is Nothing Then node.ZeroBranch = New HuffmanNode()
                        node = node.ZeroBranch
                    End If
                Next
                node.IsLeaf = True
                node.Symbol = symbol
            End If
        Next
        Return root
    End Function

    ''' <summary>
    ''' Huffman code lengths of the given frequencies, at most 15 bits.
    ''' </summary>
    Friend Function CodeLengths(ByVal freq As Integer()) As Integer()
        Return CodeLengths(freq, 15)
    End Function

    ''' <summary>
    ''' Huffman code lengths of the given frequencies, at most maxBits bits. While the tree is too
    ''' deep the frequencies are halved (a used symbol keeps at least 1), which flattens it.
    ''' </summary>
    Friend Function CodeLengths(ByVal freq As Integer(), ByVal maxBits As Integer) As Integer()
        Dim weights As Integer() = CType(freq.Clone(), Integer())
        Do
            Dim lengths As Integer() = TreeDepths(weights)
            If lengths.Max() <= maxBits Then
                Return lengths
            End If
            For i As Integer = 0 To weights.Length - 1
                If weights(i) > 0 Then weights(i) = (weights(i) + 1) \ 2
            Next
        Loop
    End Function

    ''' <summary>
    ''' Depth of each used symbol in a Huffman tree built by joining the two lightest nodes. A
    ''' single used symbol gets length 1.
    ''' </summary>
    Private Function TreeDepths(ByVal weights As Integer()) As Integer()
        Dim lengths As Integer() = New Integer(weights.Length - 1) {}
        Dim used As New List(Of Integer)
        For i As Integer = 0 To weights.Length - 1
            If weights(i) > 0 Then used.Add(i)
        Next
        If used.Count = 1 Then lengths(used(0)) = 1
        If used.Count < 2 Then Return lengths

        Dim weight As New List(Of Long)
        Dim parent As New List(Of Integer)
        Dim active As New List(Of Integer)
        For Each symbol As Integer In used
            active.Add(weight.Count)
            weight.Add(weights(symbol))
            parent.Add(-1)
        Next
        While active.Count > 1
            Dim a As Integer = Lightest(active, weight)
            active.Remove(a)
            Dim b As Integer = Lightest(active, weight)
            active.Remove(b)
            parent(a) = weight.Count
            parent(b) = weight.Count
            active.Add(weight.Count)
            weight.Add(weight(a) + weight(b))
            parent.Add(-1)
        End While
        For j As Integer = 0 To used.Count - 1
            Dim node As Integer = j
            While parent(node) >= 0
                lengths(used(j)) += 1
                node = parent(node)
            End While
        Next
        Return lengths
    End Function

    Private Function Lightest(ByVal active As List(Of Integer), ByVal weight As List(Of Long)) As Integer
        Dim best As Integer = active(0)
        For Each node As Integer In active
            If weight(node) < weight(best) Then best = node
        Next
        Return best
    End Function
#End Region

#Region "Code length runs"
    ''' <summary>
    ''' Code length symbols for count lengths from start: 0-15 are lengths, 16 repeats the previous
    ''' length 3-6 times, 17 gives 3-10 zeros, 18 gives 11-138 zeros. A symbol of 16 or more is
    ''' followed by its repeat count less the least count.
    ''' </summary>
    Friend Function CodeLengthRuns(ByVal lengths As Integer(), ByVal start As Integer, ByVal count As Integer) As Integer()
        Dim runs As New List(Of Integer)
        Dim i As Integer = start
        While i < start + count
            Dim length As Integer = lengths(i)
            Dim run As Integer = 1
            While i + run < start + count AndAlso lengths(i + run) = length
                run += 1
            End While
            i += run
            If length = 0 Then
                While run >= 11
                    Dim n As Integer = Math.Min(run, 138)
                    runs.Add(18) : runs.Add(n - 11)
                    run -= n
                End While
                If run >= 3 Then
                    runs.Add(17) : runs.Add(run - 3)
                    run = 0
                End If
            Else
                runs.Add(length)
                run -= 1
                While run >= 3
                    Dim n As Integer = Math.Min(run, 6)
                    runs.Add(16) : runs.Add(n - 3)
                    run -= n
                End While
            End If
            While run > 0
                runs.Add(length)
                run -= 1
            End While
        End While
        Return runs.ToArray()
    End Function

    ''' <summary>
    ''' Extra bits after a code length symbol: 2 for 16, 3 for 17, 7 for 18.
    ''' </summary>
    Friend Function RunExtraBits(ByVal symbol As Integer) As Integer
        Select Case symbol
            Case 16
                Return 2
            Case 17
                Return 3
            Case 18
                Return 7
        End Select
        Return 0
    End Function
#End Region

#Region "Costs"
    ''' <summary>
    ''' Bits taken by symbols coded with the given lengths: the sum of length times frequency.
    ''' </summary>
    Friend Function CodedBits(ByVal a As Integer(), ByVal b As Integer()) As Integer
        Dim total As Integer = 0
        For i As Integer = 0 To Math.Min(a.Length, b.Length) - 1
            total += a(i) * b(i)
        Next
        Return total
    End Function

    ''' <summary>
    ''' Bits taken by the symbols of a block with the fixed codes.
    ''' </summary>
    Friend Function FixedCodedBits(ByVal litFreq As Integer(), ByVal distFreq As Integer()) As Integer
        Dim total As Integer = 0
        For i As Integer = 0 To litFreq.Length - 1
            total += litFreq(i) * FixedLiteralCodes(i).SecondValue
        Next
        For i As Integer = 0 To distFreq.Length - 1
            total += distFreq(i) * FixedDistanceCodes(i).SecondValue
        Next
        Return total
    End Function
#End Region

End Module
