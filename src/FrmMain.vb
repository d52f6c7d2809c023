''' <summary>
''' Wires the platform checks, the Syriac dictionary and the transcriber to the main window's
''' events. On load it runs the font check, then the keyboard check, and shows each non-empty
''' ErrorMessage in turn before reading the dictionary from disk. Focus on SyriacText activates the
''' Syriac keyboard, and focus on OutputText restores the original one. The two transcription
''' buttons hand both text boxes to the transcriber.
''' </summary>
Public Class FrmMain
    Public platformInfo As New clsPlatform
    Public umap As New clsUniquesMap
    Dim transcriber As New clsTranscribe

    Private Sub FrmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        platformInfo.FontCheck()
        If platformInfo.ErrorMessage <> "" Then MsgBox(platformInfo.ErrorMessage, MsgBoxStyle.Exclamation)
        platformInfo.KeyboardCheck()
        If platformInfo.ErrorMessage <> "" Then MsgBox(platformInfo.ErrorMessage, MsgBoxStyle.Exclamation)
        ' The dictionary loads only after both warning boxes have been dismissed.
        umap.ReadFromDisk()
    End Sub

    Private Sub SyriacText_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SyriacText.GotFocus
        platformInfo.ActivateSyriacKeyboard()
    End Sub

    Private Sub OutputText_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles OutputText.GotFocus
        platformInfo.ActivateOriginalKeyboard()
    End Sub

    Private Sub Transcribe_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Transcribe_Button.Click
        transcriber.Transcribe(SyriacText, OutputText)
    End Sub

    Private Sub HTMLCodes_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HTMLCodes_Button.Click
        transcriber.TranscribeAsHTMLCodes(SyriacText, OutputText)
    End Sub

    Private Sub Uniques_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Uniques_Button.Click
        ' The selected Syriac word is looked up in the dictionary; the file is saved only on OK.
        Dim dlg As New dlgUniquesEntry
        ' An empty selection passes an empty string to the dialog.
        dlg.ItemToEdit = SyriacText.SelectedText
        ' On Cancel nothing is written, so the file keeps its earlier contents.
        If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then umap.SaveToDisk()
    End Sub
End Class
