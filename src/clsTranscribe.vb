''' <summary>
''' Converts the text of one text box into Latin transliteration or HTML character codes in another.
''' </summary>
Public Class clsTranscribe
    Public Sub Transcribe(ByVal src As System.Windows.Forms.TextBox, ByVal op As System.Windows.Forms.TextBox)
        Dim s As String = src.Text
        Dim t As String = ""
        Dim c() As Char = s.ToCharArray
        Dim i As Long
        For i = 0 To c.Length - 1
            ' When the next character is 817, "(" is written before this one, and cvt turns the
            ' 817 itself into ")". For example, beth followed by 817 gives "(b)".
            If i < c.Length - 1 AndAlso AscW(c(i + 1)) = 817 Then t &= "("

            t &= cvt(AscW(c(i)))
        Next
        op.Text = t
    End Sub
    ''' <summary>
    ''' Maps one code point to one output character. Codes that are not listed pass through
    ''' unchanged.
    ''' </summary>
    Public Function cvt(ByRef c As Integer) As Char
        Dim t As Char
        Select Case c
            '' letters regulars
            Case 1808 ' aleph
                t = "’"
            Case 1810 ' beth
                t = "b"
            Case 1811 ' gamal
                t = "g"
            Case 1813 ' dalath
                t = "d"
            Case 1815 ' he
                t = "h"
            Case 1816 ' waw
                t = "w"
            Case 1817 ' zain
                t = "z"
            Case 1818 ' heth
                t = "ḥ"
            Case 1819 ' teth
                t = "ṭ"
            Case 1821 ' yudh
                t = "y"
            Case 1823 ' kaf
                t = "k"
            Case 1824 ' lamad
                t = "l"
            Case 1825 ' mim
                t = "m"
            Case 1826 ' nun
                t = "n"
            Case 1827 ' semkat
                t = "s"
            Case 1829 ' e no paho
                t = "‘"
            Case 1830 ' pe
                t = "p"
            Case 1832 ' sade
                t = "ṣ"
            Case 1833 ' kuf
                t = "q"
            Case 1834 ' rish
                t = "r"
            Case 1835 ' shin
                t = "š"
            Case 1836 ' taw
                t = "t"

                '' letters occidental forms
            Case 1840, 1841 ' A - alowoho
                t = "a"
            Case 1843, 1844 ' E - alowoho
                t = "ā"
            Case 1846, 1847 ' E - alowoho
                t = "e"
            Case 1850, 1851 ' I - alowoho
                t = "i"
            Case 1853, 1854 ' U - alowoho
                t = "u"

            Case 817 ' reversed comma
                t = ")"
            Case Else
                t = ChrW(c)
        End Select
        cvt = t
    End Function
    Public Sub TranscribeAsHTMLCodes(ByVal src As System.Windows.Forms.TextBox, ByVal op As System.Windows.Forms.TextBox)
        Dim s As String = src.Text
        Dim t As String = ""
        Dim c() As Char = s.ToCharArray
        Dim i As Long
        For i = 0 To c.Length - 1
            ' Hex writes uppercase digits without padding, e.g. 1808 gives "&#x710;".
            t &= ("&#x" & Hex(AscW(c(i))) & ";")
        Next
        op.Text = t
    End Sub
End Class
