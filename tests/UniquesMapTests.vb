''' <summary>
''' Checks that the dictionary's entry list and its index stay consistent through add, delete and
''' update, and that a save followed by a read returns the same text. Entries are built from the
''' same tab-separated line format the file uses.
''' </summary>
Public Class UniquesMapTests
    Private Shared Function Entry(ByVal stem As String, ByVal stem_small As String, ByVal meaning As String) As clsUniques
        Dim u As New clsUniques
        ' The fields are stem, an empty irregular plural, small stem, part, gender, number and
        ' meaning, giving seven fields and six tabs.
        u.setValues(stem & vbTab & vbTab & stem_small & vbTab & "noun" & vbTab & "m" & vbTab & "s" & vbTab & meaning)
        Return u
    End Function

    <Fact>
    Public Sub AddDeleteAndUpdateKeepListAndIndexInStep()
        Dim umap As New clsUniquesMap
        Dim son As clsUniques = Entry("bar", "br", "son")
        Dim field As clsUniques = Entry("bor", "br", "field")
        Dim house As clsUniques = Entry("byt", "byt", "house")
        umap.add(son)
        umap.add(field)
        umap.add(house)
        ' The index is keyed by the small stem, so "bar" and "bor" share the "br" list in
        ' insertion order.
        Assert.Equal(New Object() {son, field}, umap.map("br").ToArray())

        ' Deleting by position 0 removes the first entry added, which is son.
        umap.delete(0)
        Assert.Equal(New Object() {field}, umap.map("br").ToArray())
        Assert.False(umap.map.ContainsKey("bar"))

        ' Indexed twice under one key, the entry leaves no key behind.
        umap.delete(house)
        Assert.False(umap.map.ContainsKey("byt"))

        Dim fields As clsUniques = Entry("bor", "br", "fields")
        ' The update swaps the new entry in for the old one in both the list and the "br" index
        ' list.
        umap.update(field, fields)
        Assert.Equal(New Object() {fields}, umap.uniques.ToArray())
        Assert.Equal(New Object() {fields}, umap.map("br").ToArray())
    End Sub

    <Fact>
    Public Sub SavesAndReadsBackTheDictionary()
        Dim umap As New clsUniquesMap
        umap.uniquesFileName = Path.GetTempFileName()
        ' The blank line between the two entries adds nothing, so the read-back holds exactly 2
        ' entries.
        umap.SetValues(Entry("bar", "br", "son").ToString & vbNewLine & vbNewLine & Entry("byt", "byt", "house").ToString)
        umap.SaveToDisk()
        Dim read As New clsUniquesMap
        read.uniquesFileName = umap.uniquesFileName
        read.ReadFromDisk()
        Assert.Equal(2, read.uniques.Count)
        Assert.Equal(umap.ToString, read.ToString)
    End Sub

    <Fact>
    Public Sub AMalformedLineThrowsAndTheLinesBeforeItStay()
        Dim umap As New clsUniquesMap
        ' The second line has only 2 fields, so parsing throws after the first line has already
        ' been added.
        Dim ex As Exception = Record.Exception(Sub() umap.SetValues(Entry("bar", "br", "son").ToString & vbNewLine & "bar" & vbTab & "br"))
        Assert.Contains("has only 2", ex.Message)
        Assert.Equal(1, umap.uniques.Count)
    End Sub
End Class
