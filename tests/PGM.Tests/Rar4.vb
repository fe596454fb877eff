''' <summary>
''' Writes a RAR 4 archive with stored (uncompressed) entries: no rar writer is packaged here.
''' </summary>
Public Module Rar4
    ''' <summary>
    ''' Builds the 256-entry lookup for the reflected CRC-32 polynomial &amp;HEDB88320. Each byte
    ''' value is shifted right eight times, and the polynomial is folded in whenever the bit shifted
    ''' out is 1.
    ''' </summary>
    Private ReadOnly table As UInteger() = Enumerable.Range(0, 256).Select(Function(n)
                                                                                Dim c As UInteger = CUInt(n)
                                                                                For k As Integer = 0 To 7
                                                                                    c = If((c And 1UI) <> 0, &HEDB88320UI Xor (c >> 1), c >> 1)
                                                                                Next
                                                                                Return c
                                                                            End Function).ToArray()

    ''' <summary>
    ''' Table-driven CRC-32. The register starts at all ones, and each byte indexes the table with
    ''' the low eight bits of register xor byte. The result is inverted at the end, so empty data
    ''' gives 0.
    ''' </summary>
    Private Function Crc32(ByVal data As Byte()) As UInteger
        Dim c As UInteger = &HFFFFFFFFUI
        For Each b As Byte In data
            c = table(CInt((c Xor b) And &HFFUI)) Xor (c >> 8)
        Next
        Return c Xor &HFFFFFFFFUI
    End Function

    ''' <summary>Adds the header CRC (low 16 bits of the CRC32 of the rest) in front of a block.</summary>
    Private Sub Block(ByVal output As BinaryWriter, ByVal rest As Byte())
        ' BinaryWriter writes the UShort little-endian. The CRC covers only the bytes that follow
        ' it, never itself.
        output.Write(CUShort(Crc32(rest) And &HFFFFUI))
        output.Write(rest)
    End Sub

    ''' <summary>Each entry is a name inside the archive (with "\") and its content.</summary>
    Public Sub Write(ByVal file As String, ByVal entries As IEnumerable(Of KeyValuePair(Of String, Byte())))
        Using output As New BinaryWriter(System.IO.File.Create(file))
            output.Write(New Byte() {&H52, &H61, &H72, &H21, &H1A, &H7, &H0})
            ' The fourth byte, 13, equals this block's full length: two CRC bytes plus these
            ' eleven.
            Block(output, New Byte() {&H73, 0, 0, 13, 0, 0, 0, 0, 0, 0, 0})
            For Each entry As KeyValuePair(Of String, Byte()) In entries
                ' Encoding.ASCII turns any non-ASCII character into "?", so such names are stored
                ' altered.
                Dim name As Byte() = Text.Encoding.ASCII.GetBytes(entry.Key)
                Using header As New MemoryStream()
                    Using w As New BinaryWriter(header)
                        w.Write(CByte(&H74))
                        w.Write(CUShort(&H8000))
                        ' This is the full header length, including the CRC that Block adds. The
                        ' common fields take 2+1+2+2 = 7 bytes and the fields below, up to the
                        ' attribute, take 25, giving 32 plus the name. CUShort throws for names
                        ' over 65503 bytes.
                        w.Write(CUShort(32 + name.Length))
                        ' Packed and unpacked sizes are equal because the content is written
                        ' unchanged after the header.
                        w.Write(CUInt(entry.Value.Length))
                        w.Write(CUInt(entry.Value.Length))
                        w.Write(CByte(2))
                        w.Write(Crc32(entry.Value))
                        w.Write(CUInt(&H5A000000UI))
                        w.Write(CByte(20))
                        w.Write(CByte(&H30))
                        w.Write(CUShort(name.Length))
                        w.Write(CUInt(&H20))
                        w.Write(name)
                    End Using
                    Block(output, header.ToArray())
                End Using
                output.Write(entry.Value)
            Next
            ' The closing block states its full length, 7: two CRC bytes plus these five.
            Block(output, New Byte() {&H7B, 0, &H40, 7, 0})
        End Using
    End Sub
End Module
