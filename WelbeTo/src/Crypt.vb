Option Explicit On
Option Infer Off
Public Module Crypt

    ''' <summary>
    ''' CONTRASEÑA PARA LA ENCRIPTACION
    ''' </summary>
    Private Key() As Integer = {80, 76, 65, 67, 69, 72, 79, 76, 68, 69, 82}
    ''' <summary>
    ''' Encripta una cadena de texto utilizando el Algoritmo RC4
    ''' </summary>
    Public Function CryptRC4(ByVal sText As String) As String

        ' Empty input returns Nothing, because dummy starts as Nothing and the output loop never
        ' runs.
        Dim dummy As String = Nothing
        Dim Box(0 To 255) As Byte, KeyBytes(0 To 255) As Byte
        Dim temp2 As Byte
        Dim temp As Long
        Dim a As Long, i As Long, j As Long
        Dim Pass As String = CreatePass(Key)
        a = 0
        ' Box becomes the identity permutation 0..255 and KeyBytes repeats the password
        ' cyclically; Mid is 1-based, so with the 11-character password a = 11 reads character 1
        ' again.
        Do While (a <= 255)
            Box(a) = CByte(a)
            KeyBytes(a) = CByte(Asc(Mid(Pass, CLng(1 + (a Mod Len(Pass))), 1)))
            a = a + 1
        Loop

        j = 0
        a = 0
        ' RC4 key scheduling: j accumulates Box and key bytes modulo 256 and each Box(a) is
        ' swapped with Box(j), so Box stays a permutation of 0..255.
        Do While (a <= 255)
            j = CLng(((j + Box(a) + KeyBytes(a)) Mod 256))
            temp2 = Box(a)
            Box(a) = Box(j)
            Box(j) = temp2
            a = a + 1
        Loop

        i = 0
        j = 0
        Dim word As Long = Len(sText)
        ' For each character, i and j advance, Box(i) and Box(j) swap, and Box((Box(i)+Box(j)) Mod
        ' 256) is combined with the character code through [XOr], giving one output character per
        ' input character.
        For a = 1 To word
            i = (i + 1) Mod 256
            j = CLng((j + Box(i)) Mod 256)
            temp2 = Box(i)
            Box(i) = Box(j)
            Box(j) = temp2
            temp = CLng([XOr](Box(CLng(((CLng(Box(i)) + CLng(Box(j))) Mod 256))), Asc(Mid(sText, CInt(a), 1))))
            dummy = dummy + Chr(CInt(temp))
        Next a
        Return dummy

    End Function

    ''' <summary>
    ''' Turns each integer into a character with Chr and concatenates them, so the password has as
    ''' many characters as Key has entries.
    ''' </summary>
    Private Function CreatePass(ByVal arrint() As Integer) As String
        Dim sTexto As String = Nothing
        For Each crt As Integer In arrint
            sTexto = sTexto + Chr(crt)
        Next
        Return sTexto
    End Function

    ''' <summary>
    ''' Funcion XOR de bytes del Algorimo de encriptacion RC4
    ''' </summary>
    Private Function [XOr](ByVal u As Long, ByVal v As Long) As Long

        If u = v Then Return v
        Return u Xor v

    End Function
#Region "Rutinas HEXADECIMAL"
    Public Function ToHexDump(ByVal sText As String) As String

        Dim dummy As String = Nothing, i As Long

        For i = 1 To Len(sText)

            ' Right(...,2) keeps at most the last two characters of the a.hy.hur() prefix plus the
            ' hex digits, e.g. Asc 65 gives Hex "41" and adds "41".
            dummy = dummy + Microsoft.VisualBasic.Right(a.hy.hur() + Hex(Asc(Mid(sText, CInt(i), 1))), 2)

        Next
        Return dummy

    End Function

    Public Function FromHexDump(ByVal sText As String) As String

        Dim dummy As String = Nothing, i As Long

        ' Reads two characters per step to match ToHexDump's two per character; with an odd-length
        ' input the last Mid returns a single character.
        For i = 1 To Len(sText) Step 2

            dummy = dummy + Chr(CLng(a.hy.hus() + Mid(sText, CInt(i), 2)))

        Next

        Return dummy

    End Function

#End Region

End Module
