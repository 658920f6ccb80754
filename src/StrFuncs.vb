Imports Microsoft.VisualBasic

Module StrFuncs
    'These functions work on strings as if the strings were bit strings.  For example,
    'the first bit of the first character is the highest bit of that character.
    Public Function RemoveDashes(ByVal StrIn As String) As String
        RemoveDashes = Replace(StrIn, "-", "")
    End Function


    ''' <summary>
    ''' Shifts the whole string left by Bits and fills the right with zero bits. For Bits above
    ''' zero, the result has the input length.
    ''' </summary>
    Public Function ShiftStrLeft(ByVal StrIn As String, ByVal Bits As Integer) As String
        Dim I As Integer, J As Integer
        Dim Packets As Integer
        Dim ShiftBits As Byte, TmpByte As Byte, CurByte As Byte, SaveByte As Byte
        Dim MaskL As Byte, MaskR As Byte
        Dim AndMask As Byte
        Dim StrOut As String

        StrOut = ""
        'How far are we shifting the string?
        Packets = Int(Bits / 8) 'Bytes
        ShiftBits = Bits Mod 8

        ' For ShiftBits = 3, MaskL = 224 picks the top three bits, which move into the previous
        ' character, and MaskR = 31 picks the bits that stay.
        MaskL = 255 - ((2 ^ (8 - ShiftBits)) - 1)
        MaskR = 255 Xor MaskL

        'Using the Shl 8 - ShiftBits gives the wrong results when ShiftBits = 0
        'because an 8 bit left shift on an 8 bit number gives 0!

        AndMask = (2 ^ ShiftBits) - 1

        J = 1

        ' A shift of the full bit length or more leaves only zero bits.
        If Len(StrIn) * 8 > Bits Then
            'As we traverse the string we wish to remove the proper number of bytes
            'the length of the string less the number of whole bytes we are shifting.
            If Packets > 0 Then
                StrIn = Right(StrIn, Len(StrIn) - Packets)
                For I = 1 To Packets
                    StrIn = StrIn & vbNullChar
                Next
                StrOut = StrIn
            End If

            'If we don't need to shift bits leave this part out.
            If ShiftBits > 0 Then
                For I = 1 To Len(StrIn)
                    CurByte = Asc(Mid(StrIn, I, 1))  'CurByte is the current byte.
                    TmpByte = CurByte And MaskL And 255
                    SaveByte = CurByte And MaskR And 255
                    TmpByte = Int(TmpByte / (2 ^ (8 - ShiftBits)))
                    SaveByte = SaveByte * (2 ^ ShiftBits)

                    ' The top bits of the first character fall off the left end, so only its low
                    ' bits are kept.
                    If I = 1 Then
                        J = SaveByte
                        StrOut = ""
                    Else
                        J = J Or TmpByte
                        StrOut = StrOut & Chr(J)
                        J = SaveByte
                    End If
                Next
                ' TmpByte is below 2 ^ ShiftBits here, so the mask gives zero and the last
                ' character ends in zero bits.
                J = J Or (TmpByte And (Not AndMask))
                StrOut = StrOut & Chr(J)
            End If
        Else
            'If everything gets shifted out, just return nulls for the whole string.
            For J = 1 To Len(StrIn)
                StrOut = StrOut & vbNullChar
            Next
        End If

        ShiftStrLeft = StrOut
    End Function


    ''' <summary>
    ''' Mirror of ShiftStrLeft: zero bits enter on the left and the low bits of the last character
    ''' are dropped.
    ''' </summary>
    Public Function ShiftStrRight(ByVal StrIn As String, ByVal Bits As Integer) As String
        Dim I As Integer, J As Integer
        Dim Packets As Integer
        Dim ShiftBits As Byte
        Dim TmpByte As Byte, TmpByte2 As Byte, CurByte As Byte, SaveByte As Byte
        Dim MaskL As Byte, MaskR As Byte
        Dim AndMask As Byte
        Dim StrOut As String

        StrOut = ""
        Packets = Int(Bits / 8)
        ShiftBits = Bits Mod 8
        ' For ShiftBits = 3, MaskL = 248 keeps the bits that stay and MaskR = 7 picks those that
        ' move into the next character.
        MaskL = 255 - ((2 ^ ShiftBits) - 1)
        MaskR = 255 Xor MaskL
        AndMask = (2 ^ ShiftBits) - 1

        'Does the shift exceed the string length?
        I = 1
        If Len(StrIn) * 8 > Bits Then
            'If we need to shift out bytes do it here.
            If Packets > 0 Then
                StrIn = Left(StrIn, Len(StrIn) - Packets)

                For I = 1 To Packets
                    StrIn = vbNullChar & StrIn
                Next
                StrOut = StrIn

            End If

            If ShiftBits > 0 Then
                StrOut = ""
                ' Walks right to left, so each output character joins its own shifted top bits
                ' with the low bits of its left neighbour.
                For I = Len(StrIn) To 1 Step -1
                    CurByte = Asc(Mid(StrIn, I, 1))  'CurByte is the current byte.
                    SaveByte = CurByte And MaskL
                    ' The division is exact because the low ShiftBits bits were cleared first.
                    SaveByte = SaveByte / (2 ^ ShiftBits)
                    TmpByte = CurByte And MaskR
                    TmpByte = TmpByte * (2 ^ (8 - ShiftBits))
                    If I = Len(StrIn) Then 'first run
                        TmpByte2 = SaveByte
                    Else
                        CurByte = TmpByte Or TmpByte2
                        TmpByte2 = SaveByte
                        StrOut = Chr(CurByte) & StrOut
                    End If
                Next
                StrOut = Chr(TmpByte2) & StrOut
            End If
        Else
            'If everything is shifted out just return nulls for the string.
            For J = 1 To Len(StrIn)
                StrOut = StrOut & vbNullChar
            Next

        End If
        ShiftStrRight = StrOut
    End Function


    Private Const B32Map As String = "0123456789ABCDEFGHJKLMNPRSTVWXYZ"

    ''' <summary>
    ''' Emits one B32Map digit per 5 bits, most significant first. Two characters (16 bits) give 4
    ''' digits, and the first digit holds one bit.
    ''' </summary>
    Public Function Base32Enc(ByVal StrIn As String) As String
        Dim NumDigits As Integer, TmpStr As String
        Dim Idx As Integer
        Dim TmpByte As Byte, AndCode As Byte
        Dim StrOut As String
        Dim InBits As Integer
        Dim NumBytes, N As Object

        StrOut = ""
        InBits = Len(StrIn) * 8
        NumBytes = Int(InBits / 5)
        If InBits Mod 5 <> 0 Then NumBytes = NumBytes + 1
        N = Len(StrIn)
        NumDigits = 0
        AndCode = 31
        For Idx = 1 To NumBytes
            TmpByte = Asc(Mid(StrIn, Len(StrIn), 1)) 'This is the lowest byte.
            ' Adds 1 because Mid is 1-based. The low 5 bits index the 32 symbols.
            TmpByte = (TmpByte And AndCode) + 1
            TmpStr = Mid(B32Map, TmpByte, 1)
            StrIn = ShiftStrRight(StrIn, 5)
            StrOut = TmpStr & StrOut
        Next
        Base32Enc = StrOut
    End Function

    Public Function Base32Dec(ByVal StrIn As String) As String
        Dim InBits As Integer, OutLen As Integer, Idx As Integer
        Dim TmpStr As String
        Dim Value As Byte, AndCode As Integer
        Dim TmpByte, TmpByte2 As Byte
        Dim StrOut As String
        Dim I, N As Object

        StrOut = ""
        I = 0
        AndCode = 31
        TmpByte2 = 0
        Dim StrInN As String
        StrInN = StrIn
        ' Rounds down: 4 digits (20 bits) give 2 characters, and the top 4 bits are shifted out,
        ' which matches what Base32Enc makes from 2 characters.
        N = Len(StrIn) * 5
        OutLen = Int(N / 8)
        For Idx = 1 To OutLen
            StrOut = StrOut & vbNullChar
        Next
        For Idx = 1 To Len(StrIn)
            TmpStr = Mid(StrInN, Idx, 1)
            ' Gives a digit value of 0 to 31 only for a symbol in B32Map.
            TmpByte2 = InStr(1, B32Map, TmpStr)
            TmpByte2 = TmpByte2 - 1
            ' The left shift clears the low 5 bits of the last character, so the Or only places
            ' the new digit.
            StrOut = ShiftStrLeft(StrOut, 5)
            TmpStr = Mid(StrOut, Len(StrOut), 1)
            StrOut = Left(StrOut, Len(StrOut) - 1)
            TmpByte = Asc(TmpStr)
            TmpByte = CType(TmpByte Or TmpByte2, Byte)
            TmpStr = Chr(TmpByte)
            StrOut = StrOut & TmpStr
        Next
        Base32Dec = StrOut
    End Function

    Public Function HexStrToBinStr(ByVal StrIn As String) As String
        Dim TmpChr As String
        Dim TmpVal As Integer, I As Integer
        Dim TmpHex As String
        Dim StrOut As String

        StrOut = ""
        ' Reads two hex digits per character. With odd length the last digit stands alone, so
        ' "ABC" gives codes 171 and 12.
        For I = 1 To Len(StrIn) Step 2
            TmpHex = Mid(StrIn, I, 2)
            TmpVal = Val("&H" & TmpHex)
            TmpChr = Chr(TmpVal)
            StrOut = StrOut & TmpChr
        Next
        HexStrToBinStr = StrOut
    End Function

    Public Function BinStrToHexStr(ByVal StrIn As String) As String
        Dim I As Integer
        Dim TmpChr As String, TmpHex As String
        Dim StrOut As String

        StrOut = ""
        For I = 1 To Len(StrIn)
            TmpChr = Mid(StrIn, I, 1)
            TmpHex = Hex(Asc(TmpChr))
            ' Pads to two digits, so a code of 10 gives "0A".
            If Len(TmpHex) = 1 Then TmpHex = "0" & TmpHex
            StrOut = StrOut & TmpHex
        Next
        BinStrToHexStr = StrOut
    End Function

End Module
