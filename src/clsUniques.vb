''' <summary>
''' Holds one record of seven text fields and converts it to and from a single tab-separated line,
''' with the fields in the same order both ways. setValues throws on fewer than seven fields and
''' ignores any past the seventh; a field that contains a tab would shift the rest on reload.
''' </summary>
Public Class clsUniques
    Public stem As String
    Public irregular_plural As String
    Public stem_small As String
    Public part As String
    Public gender As String
    Public number As String
    Public meaning As String

    Public Overrides Function ToString() As String
        Return stem & vbTab & irregular_plural & vbTab & stem_small & vbTab & part & vbTab & gender & vbTab & number & vbTab & meaning
    End Function

    Public Sub setValues(ByVal s As String)
        Dim v() As String
        v = s.Split(vbTab)
        If v.Length < 7 Then Throw New Exception("String to store '" & s & "' must have 7 items tab separated -- has only " & v.Length.ToString)
        stem = v(0)
        irregular_plural = v(1)
        stem_small = v(2)
        part = v(3)
        gender = v(4)
        number = v(5)
        meaning = v(6)
    End Sub
End Class ' clsUniques
