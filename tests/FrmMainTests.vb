<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the main window as the program joins it. The window is never shown, since its Load opens
''' a MsgBox about the missing fonts, so its handlers are raised directly.
''' </summary>
Public Class FrmMainTests
    Const Word As String = ChrW(&H712) & ChrW(&H331) & ChrW(&H730) & ChrW(&H72A)

    Private Shared Sub Raise(ByVal c As Control, ByVal onEvent As String)
        GetType(Control).GetMethod(onEvent, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' The entry dialog reads FrmMain's default instance, which is the program's main window.
    ''' </summary>
    Private Shared Function MainWithDictionary(ByVal lines As String) As FrmMain
        Dim main As FrmMain = My.MyProject.Forms.FrmMain
        main.umap = New clsUniquesMap
        main.umap.uniquesFileName = Path.GetTempFileName()
        File.WriteAllText(main.umap.uniquesFileName, lines, System.Text.Encoding.Unicode)
        main.umap.ReadFromDisk()
        main.SyriacText.Text = Word
        main.SyriacText.SelectAll()
        Return main
    End Function

    ''' <summary>
    ''' Presses the main window's dictionary button; once the modal dialog shows, answer fills it in
    ''' and returns the button to press.
    ''' </summary>
    Private Shared Sub AnswerEntryDialog(ByVal main As FrmMain, ByVal answer As Func(Of dlgUniquesEntry, Button))
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim dlg As dlgUniquesEntry = Application.OpenForms.OfType(Of dlgUniquesEntry)().FirstOrDefault()
                               If dlg Is Nothing Then Return
                               t.Stop()
                               answer(dlg).PerformClick()
                           End Sub
        t.Start()
        Raise(main.Uniques_Button, "OnClick")
        t.Dispose()
    End Sub

    <Fact>
    Public Sub StartLoadsTheDictionaryShippedBesideTheProgram()
        ' Under the test host StartupPath is the host's folder, so the program's folder is named here.
        Dim main As New FrmMain
        main.umap.uniquesFileName = Path.GetDirectoryName(GetType(FrmMain).Assembly.Location) & "\uniques.txt"
        Assert.True(File.Exists(main.umap.uniquesFileName))
        main.umap.ReadFromDisk()
        Assert.Empty(main.umap.uniques)
    End Sub

    <Fact>
    Public Sub FocusSwitchesToSyriacAndBack()
        Dim main As New FrmMain
        main.platformInfo.KeyboardCheck()
        Try
            Raise(main.SyriacText, "OnGotFocus")
            Assert.Equal(&H45A045A, clsPlatform.GetKeyboardLayout(0))
            Raise(main.OutputText, "OnGotFocus")
            Assert.Equal(&H4090409, clsPlatform.GetKeyboardLayout(0))
        Finally
            ' A Syriac layout left active would make the next KeyboardCheck open a MsgBox.
            main.platformInfo.ActivateOriginalKeyboard()
        End Try
    End Sub

    <Fact>
    Public Sub TranscribesIntoLatin()
        Dim main As New FrmMain
        main.SyriacText.Text = Word & " " & ChrW(&H710) & ChrW(&H331)
        Raise(main.Transcribe_Button, "OnClick")
        Assert.Equal("(b)ar (’)", main.OutputText.Text)
    End Sub

    <Fact>
    Public Sub TranscribesIntoHTMLCodes()
        Dim main As New FrmMain
        main.SyriacText.Text = Word
        Raise(main.HTMLCodes_Button, "OnClick")
        Assert.Equal("&#x712;&#x331;&#x730;&#x72A;", main.OutputText.Text)
    End Sub

    <Fact>
    Public Sub AddsTheSelectedWordThroughTheEntryDialog()
        Dim main As FrmMain = MainWithDictionary("")
        AnswerEntryDialog(main, Function(dlg)
                                    dlg.Meaning.Text = "son"
                                    Return dlg.OK_Button
                                End Function)
        Dim restarted As New clsUniquesMap
        restarted.uniquesFileName = main.umap.uniquesFileName
        restarted.ReadFromDisk()
        Assert.Equal(Word & vbTab & vbTab & Word & vbTab & vbTab & vbTab & vbTab & "son" & vbNewLine, restarted.ToString)
    End Sub

    <Fact>
    Public Sub EditsAWordThroughTheEntryDialogAndCancelKeepsIt()
        Dim line As String = Word & vbTab & "plural" & vbTab & "br" & vbTab & "noun" & vbTab & "m" & vbTab & "sg" & vbTab
        Dim main As FrmMain = MainWithDictionary(line & "son" & vbNewLine)
        Dim fileName As String = main.umap.uniquesFileName
        Dim before As String = File.ReadAllText(fileName)
        AnswerEntryDialog(main, Function(dlg)
                                    dlg.Meaning.Text = "daughter"
                                    Return dlg.Cancel_Button
                                End Function)
        Assert.Equal(before, File.ReadAllText(fileName))

        Dim shown As String = ""
        AnswerEntryDialog(main, Function(dlg)
                                    shown = String.Join(vbTab, dlg.Stem.Text, dlg.Irregular_Plural.Text, dlg.Stem_Small.Text, dlg.Part.Text, dlg.Gender.Text, "sg", dlg.Meaning.Text)
                                    dlg.Meaning.Text = "daughter"
                                    Return dlg.OK_Button
                                End Function)
        Assert.Equal(line & "son", shown)
        Assert.Equal(line & "daughter" & vbNewLine, File.ReadAllText(fileName))
    End Sub
End Class
