Namespace DynaviewModbus

    ''' <summary>
    ''' Converts values to and from registers in the layout that RegisterMap describes.
    ''' </summary>
    Public Module Registers

        ''' <summary>
        ''' Reinterprets the 32-bit pattern from ToInteger as a Single. BitConverter uses the same
        ''' byte order both ways, so only the bits matter: &amp;H3F80, &amp;H0000 gives 1.0.
        ''' </summary>
        Public Function ToSingle(ByVal regs As UShort(), ByVal index As Integer) As Single
            Return BitConverter.ToSingle(BitConverter.GetBytes(ToInteger(regs, index)), 0)
        End Function

        ''' <summary>
        ''' The reverse of ToSingle: 1.0 gives {&amp;H3F80, &amp;H0000}.
        ''' </summary>
        Public Function FromSingle(ByVal value As Single) As UShort()
            Return FromInteger(BitConverter.ToInt32(BitConverter.GetBytes(value), 0))
        End Function

        ''' <summary>
        ''' CInt widens before the shift so the high word lands in bits 16 to 31. {&amp;H0001,
        ''' &amp;H0002} gives 65538, and {&amp;HFFFF, &amp;HFFFF} gives -1.
        ''' </summary>
        Public Function ToInteger(ByVal regs As UShort(), ByVal index As Integer) As Integer
            Return (CInt(regs(index)) << 16) Or regs(index + 1)
        End Function

        ''' <summary>
        ''' The And &amp;HFFFF drops the sign bits that the arithmetic shift brings in, so -1 gives
        ''' {&amp;HFFFF, &amp;HFFFF}.
        ''' </summary>
        Public Function FromInteger(ByVal value As Integer) As UShort()
            Return New UShort() {CUShort((value >> 16) And &HFFFF), CUShort(value And &HFFFF)}
        End Function

        ''' <summary>
        ''' Two bytes a register, high byte first, as Modbus sends them.
        ''' </summary>
        Public Function ToBytes(ByVal regs As UShort()) As Byte()
            ' The shift leaves at most 8 bits, so CByte cannot overflow.
            Dim bytes(2 * regs.Length - 1) As Byte
            For i As Integer = 0 To regs.Length - 1
                bytes(2 * i) = CByte(regs(i) >> 8)
                bytes(2 * i + 1) = CByte(regs(i) And &HFF)
            Next
            Return bytes
        End Function

        ''' <summary>
        ''' Reads 2 * count bytes from offset, high byte first. Too few bytes raise
        ''' IndexOutOfRangeException.
        ''' </summary>
        Public Function FromBytes(ByVal bytes As Byte(), ByVal offset As Integer, ByVal count As Integer) As UShort()
            Dim regs(count - 1) As UShort
            For i As Integer = 0 To count - 1
                regs(i) = CUShort((CInt(bytes(offset + 2 * i)) << 8) Or bytes(offset + 2 * i + 1))
            Next
            Return regs
        End Function

        ''' <summary>
        ''' Character i comes from register index + i \ 2: the high byte for even i, the low byte
        ''' for odd i. Trailing zero padding and spaces are trimmed, so an unwritten field gives "".
        ''' </summary>
        Public Function ToText(ByVal regs As UShort(), ByVal index As Integer, ByVal chars As Integer) As String
            Dim bytes(chars - 1) As Byte
            For i As Integer = 0 To chars - 1
                bytes(i) = CByte(If(i Mod 2 = 0, regs(index + i \ 2) >> 8, regs(index + i \ 2) And &HFF))
            Next
            Return System.Text.Encoding.ASCII.GetString(bytes).TrimEnd(ChrW(0), " "c)
        End Function

        ''' <summary>
        ''' Longer text is cut to chars; shorter text is padded with zeros.
        ''' </summary>
        Public Function FromText(ByVal text As String, ByVal chars As Integer) As UShort()
            ' Characters past chars are left out and unused bytes stay zero, so "AB" in a
            ' 10-character field gives &H4142 followed by four zero registers. chars \ 2 registers
            ' means an odd chars would drop its last character.
            Dim bytes(chars - 1) As Byte
            System.Text.Encoding.ASCII.GetBytes(text, 0, Math.Min(text.Length, chars), bytes, 0)
            Dim regs(chars \ 2 - 1) As UShort
            For i As Integer = 0 To regs.Length - 1
                regs(i) = CUShort((CInt(bytes(2 * i)) << 8) Or bytes(2 * i + 1))
            Next
            Return regs
        End Function

    End Module

End Namespace
