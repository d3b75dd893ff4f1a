''' <summary>
''' Holds the license-key decoder. The constructor stores the new instance in RegisterClass, so each
''' new Register replaces whatever instance that variable held before.
''' </summary>
Public Class Register
    Public Sub New()
        'RegisterClass atamasini yapalim
        'boylece fonksyonlari rahatca kullanabiliriz
        RegisterClass = Me
    End Sub
    ''' <summary>
    ''' Reads the key as consecutive three-character groups and replaces each known group with its
    ''' mapped text, so "mikyoj" becomes "ab". A group with no matching case is copied unchanged. No
    ''' return type is declared, so the result comes back as an Object holding a string.
    ''' </summary>
    Public Function DecryptLicenseKey(ByVal LicenseKey As String)
        ' Any runtime error jumps to the next statement instead of leaving the function, so a
        ' failure yields whatever lkey holds so far.
        On Error Resume Next

        ' lkey starts as Nothing, which concatenation treats as an empty string.
        Dim sema, lkey As String
        Dim bas As Integer = 1
        ' bas and son are 1-based positions, matching Mid.
        Dim son As Integer = Len(LicenseKey)

        ' A 7-character key is read at positions 1, 4 and 7. The last read returns only one
        ' character, which matches no case and is copied as is.
        While bas <= son
            sema = Mid(LicenseKey, bas, 3)
            ' Each case matches one exact three-character group. Anything else falls through and
            ' leaves sema as it was read.
            Select Case sema
                Case "mik"
                    sema = "a"
                Case "yoj"
                    sema = "b"
                Case "wub"
                    sema = "c"
                Case "hoe"
                    sema = "d"
                Case "beq"
                    sema = "e"
                Case "rtr"
                    sema = "f"
                Case "flw"
                    sema = "g"
                Case "cbr"
                    sema = "h"
                Case "edj"
                    sema = "i"
                Case "xse"
                    sema = "j"
                Case "tfm"
                    sema = "k"
                Case "fau"
                    sema = "l"
                Case "hrd"
                    sema = "m"
                Case "dts"
                    sema = "n"
                Case "mec"
                    sema = "o"
                Case "vls"
                    sema = "p"
                Case "rbf"
                    sema = "q"
                Case "f65"
                    sema = "r"
                Case "mbn"
                    sema = "s"
                Case "x89"
                    sema = "t"
                Case "mdo"
                    sema = "u"
                Case "zte"
                    sema = "v"
                Case "hnd"
                    sema = "w"
                Case "tft"
                    sema = "-xw"
                Case "pxl"
                    sema = "y"
                Case "ace"
                    sema = "z"
                Case "ert"
                    sema = "A"
                Case "trf"
                    sema = "B"
                Case "oiu"
                    sema = "C"
                Case "2ef"
                    sema = "D"
                Case "jkt"
                    sema = "E"
                Case "blk"
                    sema = "F"
                Case "edu"
                    sema = "G"
                Case "asn"
                    sema = "H"
                Case "khm"
                    sema = "I"
                Case "wqe"
                    sema = "J"
                Case "qwe"
                    sema = "K"
                Case "rnw"
                    sema = "L"
                Case "qxy"
                    sema = "M"
                Case "vsh"
                    sema = "N"
                Case "cbf"
                    sema = "O"
                Case "wdp"
                    sema = "P"
                Case "fzr"
                    sema = "Q"
                Case "yva"
                    sema = "R"
                Case "xvs"
                    sema = "S"
                Case "pyv"
                    sema = "T"
                Case "mkz"
                    sema = "U"
                Case "mkb"
                    sema = "V"
                Case "fcv"
                    sema = "W"
                Case "cou"
                    sema = "X"
                Case "gar"
                    sema = "Y"
                Case "gsx"
                    sema = "Z"
                Case "wrt"
                    sema = "("
                Case "aqi"
                    sema = ")"
                Case "buw"
                    sema = "_"
                Case "iof"
                    sema = "-"
                Case "jlm"
                    sema = " "

            End Select
            lkey = lkey & sema
            ' Steps past the group just consumed so that groups never overlap.
            bas = bas + 3
        End While
        ' If no group was replaced, the output equals the input and the key is reported as
        ' "%Error%". An empty key also lands here, because VB compares Nothing as equal to "".
        If LicenseKey = lkey Then
            DecryptLicenseKey = "%Error%"
        Else
            DecryptLicenseKey = lkey
        End If
    End Function

End Class
