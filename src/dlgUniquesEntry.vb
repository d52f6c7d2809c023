Public Class dlgUniquesEntry
    ''' <summary>
    ''' Read when the dialog is constructed, so FrmMain.platformInfo must be set first.
    ''' </summary>
    Dim platformInfo As clsPlatform = FrmMain.platformInfo
    Public ItemToEdit As String

    Dim ExistingEntry As New clsUniques
    Dim CopiedStem As String = ""

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Build a new Uniques record from the entry fields
        Dim NewEntry As New clsUniques
        NewEntry.stem = Stem.Text
        NewEntry.irregular_plural = Irregular_Plural.Text
        NewEntry.stem_small = Stem_Small.Text
        NewEntry.part = Part.Text
        NewEntry.gender = Gender.Text
        NewEntry.meaning = Meaning.Text
        ' The dialog has no number field, so an edited entry keeps its own.
        NewEntry.number = ExistingEntry.number

        ' The vowelled stem is the map key; a stem already present goes to update rather than
        ' being added twice.
        If Not FrmMain.umap.map.ContainsKey(NewEntry.stem) Then
            FrmMain.umap.add(NewEntry)
        Else
            FrmMain.umap.update(ExistingEntry, NewEntry)
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlgUniquesEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' With no ItemToEdit the dialog opens blank; an unknown word only prefills the vowelled
        ' field, and a known one shows the first entry under it.
        If ItemToEdit Is Nothing Then Exit Sub
        If Not FrmMain.umap.map.ContainsKey(ItemToEdit) Then
            Stem.Text = ItemToEdit
        Else
            Dim uniquesArray As ArrayList = FrmMain.umap.map.Item(ItemToEdit)
            '' for now we only handle simple cases.
            ExistingEntry = uniquesArray(0)
            Stem.Text = ExistingEntry.stem
            Irregular_Plural.Text = ExistingEntry.irregular_plural
            Stem_Small.Text = ExistingEntry.stem_small
            Part.Text = ExistingEntry.part
            Gender.Text = ExistingEntry.gender
            Meaning.Text = ExistingEntry.meaning
        End If
    End Sub

    Private Sub Stem_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Stem.GotFocus
        platformInfo.ActivateSyriacKeyboard()
    End Sub

    Private Sub Stem_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Stem.TextChanged
        ' Copies the vowelled word while the consonant-only field still holds the last copy, so it
        ' follows each keystroke in Stem, but not once that field holds other text.
        If Stem_Small.Text = CopiedStem Then
            Stem_Small.Text = Stem.Text
            CopiedStem = Stem.Text
        End If
    End Sub

    Private Sub Stem_Small_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Stem_Small.GotFocus
        platformInfo.ActivateSyriacKeyboard()
    End Sub

    Private Sub Irregular_Plural_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Irregular_Plural.GotFocus
        platformInfo.ActivateSyriacKeyboard()

    End Sub

    ''' <summary>
    ''' Part, Meaning and Gender take non-Syriac text, so focusing them restores the original
    ''' layout.
    ''' </summary>
    Private Sub Part_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Part.GotFocus
        platformInfo.ActivateOriginalKeyboard()
    End Sub

    Private Sub Meaning_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Meaning.GotFocus
        platformInfo.ActivateOriginalKeyboard()
    End Sub

    Private Sub Gender_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Gender.GotFocus
        platformInfo.ActivateOriginalKeyboard()
    End Sub
End Class
