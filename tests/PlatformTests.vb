''' <summary>
''' Exercises the font and keyboard checks and the null-trimming helper against the machine's
''' installed fonts and keyboard layouts. The keyboard tests expect US English and Syriac (Syria) to
''' be installed, with US English active.
''' </summary>
Public Class PlatformTests
    <Fact>
    Public Sub FontCheckNamesEachMissingFont()
        Dim platform As New clsPlatform
        Dim missing As ArrayList = platform.FontCheck()
        ' Comparing the two booleans means ErrorMessage is empty exactly when no font is missing.
        Assert.Equal(missing.Count = 0, platform.ErrorMessage = "")
        For Each font As String In missing
            Assert.Contains(font & vbNewLine, platform.ErrorMessage)
        Next
    End Sub

    <Fact>
    Public Sub KeyboardCheckFindsSyriacAndLeavesTheOriginalActive()
        Dim platform As New clsPlatform
        Dim layouts As ArrayList = platform.KeyboardCheck()
        ' Each entry is the hex layout id, a colon, and the display name, in that order.
        Assert.Equal(New Object() {"&H00000409:English (United States)", "&H0000045A:Syriac (Syria)"}, layouts.ToArray())
        Assert.Equal("", platform.ErrorMessage)
        ' The code repeats the Syriac language id 045A in both 16-bit halves.
        Assert.Equal(&H45A045AL, platform.SyriacKeyboardCode)
        Assert.Equal(&H4090409, clsPlatform.GetKeyboardLayout(0))
    End Sub

    <Fact>
    Public Sub KeyboardCheckReportsAMissingSyriacLayout()
        ' With only the US English id listed, no Syriac layout can be found.
        Environment.SetEnvironmentVariable("KEYBOARD_LAYOUTS", "00000409")
        Try
            Dim platform As New clsPlatform
            platform.KeyboardCheck()
            Assert.Contains("not installed", platform.ErrorMessage)
            ' -1 is the result when there is no Syriac layout to activate.
            Assert.Equal(-1L, platform.ActivateSyriacKeyboard())
        Finally
            ' The variable is cleared in Finally so later tests see the full layout list.
            Environment.SetEnvironmentVariable("KEYBOARD_LAYOUTS", Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub StripNullCutsAtTheFirstNullOrTrims()
        Dim platform As New clsPlatform
        Assert.Equal("Syriac", platform.StripNull("Syriac" & vbNullChar & "  "))
        ' A leading null cuts everything after it, which leaves an empty string.
        Assert.Equal("", platform.StripNull(vbNullChar & "Syriac"))
        Assert.Equal("Syriac", platform.StripNull("  Syriac  "))
    End Sub
End Class
