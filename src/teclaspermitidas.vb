''' <summary>
''' Keystroke filters for character codes. Each function uppercases the code and returns it if that
''' character is in its allowed set, or 0 otherwise. Codes 8 and 127 always pass. Because the result
''' is the uppercased code, a lowercase letter comes back as its capital: 97 ('a') returns 65 in
''' every filter that allows letters.
''' </summary>
Module teclaspermitidas
    ''' <summary>
    ''' Allows digits, letters, hyphen, underscore and space. For example, 45 ('-') passes and 46
    ''' ('.') returns 0.
    ''' </summary>
    Public Function chrpermitidos(ByVal KeyAscii As Integer) As Integer
        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        If InStr("1234567890ABCDEFGHIJKLMNOPQRSTUVWXYZ-_ ", Chr(KeyAscii)) = 0 Then
            chrpermitidos = 0
        Else : chrpermitidos = KeyAscii
        End If

        If KeyAscii = 8 Then chrpermitidos = KeyAscii
        If KeyAscii = 127 Then chrpermitidos = KeyAscii
        If KeyAscii = 32 Then chrpermitidos = KeyAscii

    End Function
    ''' <summary>
    ''' Allows letters only; digits and punctuation return 0.
    ''' </summary>
    Public Function chrextensao(ByVal KeyAscii As Integer) As Integer
        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        If InStr("ABCDEFGHIJKLMNOPQRSTUVWXYZ", Chr(KeyAscii)) = 0 Then
            chrextensao = 0
        Else : chrextensao = KeyAscii
        End If

        If KeyAscii = 8 Then chrextensao = KeyAscii
        If KeyAscii = 127 Then chrextensao = KeyAscii
    End Function
    ''' <summary>
    ''' Allows the ten digits only. For example, 44 (',') returns 0.
    ''' </summary>
    Public Function somentenumeros(ByVal KeyAscii As Integer) As Integer
        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        If InStr("1234567890", Chr(KeyAscii)) = 0 Then
            somentenumeros = 0
        Else : somentenumeros = KeyAscii
        End If

        If KeyAscii = 8 Then somentenumeros = KeyAscii
        If KeyAscii = 127 Then somentenumeros = KeyAscii
    End Function
    ''' <summary>
    ''' Same as somentenumeros, but the comma is also allowed.
    ''' </summary>
    Public Function somentenumerosevirg(ByVal KeyAscii As Integer) As Integer
        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        If InStr("1234567890,", Chr(KeyAscii)) = 0 Then
            somentenumerosevirg = 0
        Else : somentenumerosevirg = KeyAscii
        End If

        If KeyAscii = 8 Then somentenumerosevirg = KeyAscii
        If KeyAscii = 127 Then somentenumerosevirg = KeyAscii
    End Function
    ''' <summary>
    ''' The lowercase entries never match, since the code is uppercased first; letters pass as
    ''' capitals.
    ''' </summary>
    Public Function somenteletras(ByVal KeyAscii As Integer) As Integer
        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        If InStr("ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz", Chr(KeyAscii)) = 0 Then
            somenteletras = 0
        Else : somenteletras = KeyAscii
        End If

        If KeyAscii = 8 Then somenteletras = KeyAscii
        If KeyAscii = 127 Then somenteletras = KeyAscii
    End Function
    ''' <summary>
    ''' Allows digits plus C, O and M in any order. For example, 'o' returns 79 and 'X' returns 0.
    ''' </summary>
    Public Function portacom(ByVal KeyAscii As Integer) As Integer
        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        If InStr("1234567890COM", Chr(KeyAscii)) = 0 Then
            portacom = 0
        Else : portacom = KeyAscii
        End If

        If KeyAscii = 8 Then portacom = KeyAscii
        If KeyAscii = 127 Then portacom = KeyAscii
    End Function
    ''' <summary>
    ''' Allows only comma and period, with no digits.
    ''' </summary>
    Public Function chrdecimal(ByVal KeyAscii As Integer) As Integer
        KeyAscii = Asc(UCase(Chr(KeyAscii)))
        If InStr(",.", Chr(KeyAscii)) = 0 Then
            chrdecimal = 0
        Else : chrdecimal = KeyAscii
        End If

        If KeyAscii = 8 Then chrdecimal = KeyAscii
        If KeyAscii = 127 Then chrdecimal = KeyAscii
    End Function

End Module
