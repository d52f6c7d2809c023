''' <summary>
''' Checks the PC for the fonts and keyboard layouts the program needs, and switches the active
''' keyboard layout through Win32 calls. FontCheck and KeyboardCheck each clear ErrorMessage, refill
''' it only when something is missing, and return a list to the caller. KeyboardCheck records the
''' layout handles that ActivateSyriacKeyboard and ActivateOriginalKeyboard use, so it should run
''' first. A handle that is never found stays 0, and the matching activate method then returns -1
''' without calling the API. GetLocaleText and StripNull turn a layout code into a readable language
''' name.
''' </summary>
Public Class clsPlatform
    ''' <summary>
    ''' Empty after a check that passes; otherwise it holds the message from the last failed check.
    ''' </summary>
    Public ErrorMessage As String
    Public OriginalKeyboardCode As Long = 0
    Public SyriacKeyboardCode As Long = 0

    'api functions to access the system
    Declare Function GetKeyboardLayoutList Lib "user32" (ByVal nBuff As Integer, ByRef lpList As Integer) As Integer
    Declare Function ActivateKeyboardLayout Lib "user32" (ByVal HKL As Integer, ByVal flags As Integer) As Integer

    Declare Function GetLocaleInfo Lib "kernel32" Alias "GetLocaleInfoA" (ByVal Locale As Integer, _
                                    ByVal LCType As Integer, ByVal lpLCData As String, _
                                    ByVal cchData As Integer) As Integer
    Declare Function GetKeyboardLayout Lib "user32" (ByVal dwLayout As Integer) As Integer
    Declare Function GetKeyboardLayoutName Lib "user32" Alias "GetKeyboardLayoutNameA" (ByVal pwszKLID As String) As Long

    Private Const LOCALE_SENGCOUNTRY As Long = &H1002 '  English name of country
    Private Const LOCALE_SLANGUAGE As Long = &H2 '  localized name of language
    Private Const LOCALE_SABBREVLANGNAME As Long = &H3 '  abbreviated language name

    ''' <summary>
    ''' Returns the names of the required font families that are not installed, or an empty list
    ''' when both are present; matching is on the exact family name.
    ''' </summary>
    Public Function FontCheck() As ArrayList
        Dim fam As FontFamily
        Dim fnts As Drawing.Text.InstalledFontCollection = New Drawing.Text.InstalledFontCollection
        Dim missing As ArrayList
        Dim missingfont As String = ""
        Dim SertoOK, CyberbitOK As Boolean
        SertoOK = False
        CyberbitOK = False
        ErrorMessage = ""

        For Each fam In fnts.Families
            If fam.Name = "Serto Jerusalem" Then SertoOK = True
            If fam.Name = "TITUS Cyberbit Basic" Then CyberbitOK = True
        Next

        missing = New ArrayList

        If Not SertoOK Then missing.Add("Serto Jerusalem")
        If Not CyberbitOK Then missing.Add("TITUS Cyberbit Basic")

        ' A nonzero count converts to True, and each missing name then goes on its own line under
        ' the heading.
        If missing.Count Then
            ErrorMessage = "The following fonts are required by QuickSyriac but not found on your system:" & vbNewLine
            For Each missingfont In missing
                ErrorMessage &= missingfont & vbNewLine
            Next
        End If
        Return missing
    End Function

    Public Function KeyboardCheck() As ArrayList
        Dim i As Integer
        Dim s As String
        Dim CurrKBCode, CurrKBHex, CurrKBName As String
        Dim CurrKB(50) As Integer
        Dim CurrKBList As ArrayList = New ArrayList
        Dim SyriacKeyboardFound As Boolean

        ' GetKeyboardLayoutName writes into this space-filled buffer, and the layout identifier is
        ' its first eight characters.
        s = "                                 "
        SyriacKeyboardFound = False
        ErrorMessage = ""

        ' Handle of the calling thread's active layout, saved so it can be restored after the loop
        ' below switches layouts.
        OriginalKeyboardCode = GetKeyboardLayout(0)
        GetKeyboardLayoutName(s)
        CurrKBCode = s.Substring(0, 8)
        ' The "&H" prefix lets the string convert to a number when it is passed to GetLocaleText,
        ' e.g. "00000409" becomes &H00000409 = 1033.
        CurrKBHex = "&H" & CurrKBCode
        CurrKBName = GetLocaleText(CurrKBHex, LOCALE_SLANGUAGE)
        If Not CurrKBName.Contains("English") Then MsgBox("Your keyboard is currently not set to English, but to " & CurrKBName & ".  It will be reset to English.", MsgBoxStyle.Exclamation)


        ' Fills CurrKB from index 0 with up to 50 installed layout handles; unused slots stay 0,
        ' which ends the loop.
        GetKeyboardLayoutList(50, CurrKB(0))
        For i = 0 To UBound(CurrKB)
            If CurrKB(i) = 0 Then Exit For

            ' A layout's name is read only while that layout is active, so each layout is switched
            ' on in turn.
            ActivateKeyboardLayout(CurrKB(i), 0)
            GetKeyboardLayoutName(s)
            CurrKBCode = s.Substring(0, 8)
            CurrKBHex = "&H" & CurrKBCode
            CurrKBName = GetLocaleText(CurrKBHex, LOCALE_SLANGUAGE)

            If CurrKBName.Contains("Syriac") Then
                SyriacKeyboardCode = CurrKB(i)
                SyriacKeyboardFound = True
            End If

            ' The first English layout becomes the one to restore only when no handle was recorded
            ' above.
            If CurrKBName.Contains("English") And OriginalKeyboardCode = 0 Then OriginalKeyboardCode = CurrKB(i)

            ' Each entry is the &H-prefixed code, a colon and the language name.
            CurrKBList.Add(CurrKBHex & ":" & CurrKBName)
        Next

        ActivateOriginalKeyboard()

        If Not SyriacKeyboardFound Then ErrorMessage = "The Syriac language and phonetic keyboard are not installed on your PC.  Please correct this."
        Return CurrKBList
    End Function

    ''' <summary>
    ''' Fills a fixed space-padded buffer with one locale string and cuts it at the first null.
    ''' </summary>
    Private Function GetLocaleText(ByVal LocaleLCID As Long, ByVal reqInfo As Integer) As String
        Dim sRtn As String

        sRtn = "                                                              "
        GetLocaleInfo(CInt(LocaleLCID), reqInfo, sRtn, sRtn.Length)
        GetLocaleText = StripNull(sRtn)
    End Function
    ''' <summary>
    ''' InStr is 1-based: for "Dutch" followed by a null, the null is at 6, so Left keeps 5
    ''' characters, "Dutch"; a leading null gives ""; with no null, the space padding is trimmed.
    ''' </summary>
    Public Function StripNull(ByVal StrIn As String) As String
        Dim HasANull As Long
        HasANull = InStr(StrIn, vbNullChar)
        Select Case HasANull
            Case Is > 1
                StripNull = Left(StrIn, HasANull - 1)
            Case 1
                StripNull = ""
            Case 0
                StripNull = Trim(StrIn)
            Case Else
                StripNull = StrIn
        End Select
    End Function

    Public Function ActivateOriginalKeyboard() As Long
        If OriginalKeyboardCode = 0 Then Return -1
        Return ActivateKeyboardLayout(OriginalKeyboardCode, 0)
    End Function

    Public Function ActivateSyriacKeyboard() As Long
        If SyriacKeyboardCode = 0 Then Return -1
        Return ActivateKeyboardLayout(SyriacKeyboardCode, 0)
    End Function

End Class
