' Keeps a list of records plus an index from each record's stem and stem_small to the records
' carrying that text, and loads and saves the list as uniques.txt in the startup folder, as UTF-16
' with one tab-separated record per line. add and both delete overloads change the list and the
' index together, and update is a delete followed by an add. ReadFromDisk hands the file text to
' SetValues, which adds one record per non-blank line without clearing first, so a second load
' duplicates every entry. SaveToDisk replaces the file with ToString's output.
Imports System.IO

Public Class clsUniquesMap
    Public uniquesFileName As String
    Public uniques As ArrayList
    Public map As Dictionary(Of String, ArrayList)

    Public Sub New()
        uniquesFileName = System.Windows.Forms.Application.StartupPath & "\uniques.txt"
        uniques = New ArrayList
        map = New Dictionary(Of String, ArrayList)
    End Sub ' sub new
    ''' <summary>
    ''' A record whose stem equals stem_small is listed twice under that one key.
    ''' </summary>
    Public Sub add(ByVal u As clsUniques)
        uniques.Add(u)
        addToMap(u.stem, u)
        addToMap(u.stem_small, u)
    End Sub ' Add
    Private Sub addToMap(ByVal key As String, ByVal u As clsUniques)
        Dim a As New ArrayList
        If key Is Nothing Then Exit Sub
        If map.ContainsKey(key) = False Then
            ' key not found in map
            a.Add(u)
            map.Add(key, a)
        Else
            ' key found in map
            a = map(key)
            a.Add(u)
            map(key) = a
        End If
    End Sub ' addtomap
    Public Sub delete(ByVal i As Long)
        Dim u As clsUniques
        u = uniques(i)
        uniques.Remove(u)
        removeFromMap(u.stem, u)
        removeFromMap(u.stem_small, u)
    End Sub ' delete
    ''' <summary>
    ''' ArrayList.Remove matches by Equals, which clsUniques does not override, so the caller must
    ''' pass the stored instance itself.
    ''' </summary>
    Public Sub delete(ByVal u As clsUniques)
        uniques.Remove(u)
        removeFromMap(u.stem, u)
        removeFromMap(u.stem_small, u)
    End Sub ' delete
    Private Sub removeFromMap(ByVal key As String, ByVal u As clsUniques)
        Dim a As New ArrayList
        If key Is Nothing Then Exit Sub
        If map.ContainsKey(key) = False Then
            ' key does not exist in map - nothing to remove
            Exit Sub
        Else
            a = map(key)
            If a.Count <= 1 Then
                ' if the arraylist only has this item, remove the key alltogether
                map.Remove(key)
            Else
                ' remove this particular uniques entry from the arraylist
                a.Remove(u)
                map(key) = a
            End If
        End If
    End Sub 'removeFromMap
    Public Sub update(ByVal oldentry As clsUniques, ByVal newentry As clsUniques)
        delete(oldentry)
        add(newentry)
    End Sub 'update
    Public Overrides Function ToString() As String
        Dim s As String
        Dim u As clsUniques
        s = ""
        For Each u In uniques
            s &= u.ToString & vbNewLine
        Next u
        Return s
    End Function ' ToString

    Public Sub SetValues(ByVal s As String)
        Dim lines() As String
        Dim line As String
        Dim uniques_item As clsUniques
        ' Splits on the CR LF pair that ToString appends, which leaves an empty last piece that is
        ' skipped below.
        lines = Strings.Split(s, vbNewLine)
        For Each line In lines
            If line = "" Then Continue For
            uniques_item = New clsUniques
            ' A line with fewer than seven fields throws here, after the earlier lines have
            ' already been added.
            uniques_item.setValues(line)
            add(uniques_item)
        Next line
    End Sub ' set values

    Public Sub ReadFromDisk()
        Try
            Dim sr As StreamReader
            Dim s As String
            sr = New StreamReader(uniquesFileName, System.Text.Encoding.Unicode)
            s = sr.ReadToEnd
            sr.Close()
            SetValues(s)
        Catch ex As FileNotFoundException
            MsgBox("Unable to locate file '" & uniquesFileName & "'", MsgBoxStyle.Exclamation)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Public Sub SaveToDisk()
        Dim sw As StreamWriter
        Dim append As Boolean = False
        ' With append False, the file is overwritten with the whole list.
        sw = New StreamWriter(uniquesFileName, append, System.Text.Encoding.Unicode)
        sw.Write(ToString)
        sw.Close()
    End Sub

End Class ' clsUniquesMap
