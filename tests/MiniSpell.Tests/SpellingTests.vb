<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class SpellingTests

    ''' <summary>
    ''' Sets the input, clicks Start and splits the result on CR LF; since each spelled line ends
    ''' with CR LF, the last element is empty.
    ''' </summary>
    Private Shared Function Spell(ByVal frm As MiniSpell.Form1, ByVal word As String) As String()
        frm.txtEingabe.Text = word
        frm.btnStart.PerformClick()
        Return frm.txtErgebnis.Text.Split(New String() {vbCrLf}, StringSplitOptions.None)
    End Function

    <Fact>
    Public Sub Start_SpellsSchChDigitAndSpace()
        Using options As New StoredOptions("0", "1"), frm As New MiniSpell.Form1
            frm.Show()
            ' With umlaut "0", "Sch" and "ch" each give one word: Sch to Schule, a to Anton, ch to
            ' Charlotte, space to <Leerzeichen>, 7 to Sieben.
            Assert.Equal(New String() {"Schule", "Anton", "Charlotte", "<Leerzeichen>", "Sieben", ""}, Spell(frm, "Schach 7"))
        End Using
    End Sub

    <Fact>
    Public Sub Start_LastPositionsUnknownSignAndEmptyInput()
        Using options As New StoredOptions("0", "1"), frm As New MiniSpell.Form1
            frm.Show()
            ' S in the second last and C in the last position, a sign without a branch first
            Assert.Equal(New String() {"", "Anton", "Samuel", "Cäsar", ""}, Spell(frm, "%asc"))

            ' Empty input leaves the result empty, and splitting empty text yields one empty
            ' element.
            Assert.Equal(New String() {""}, Spell(frm, ""))
            Assert.Equal("", frm.txtEingabe.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Start_RereadsUmlautOptionAndSpellsChAndSchLetterByLetter()
        Using options As New StoredOptions("0", "1"), frm As New MiniSpell.Form1
            frm.Show()
            Assert.Equal(New String() {"Schule", "Anton", "Charlotte", ""}, Spell(frm, "Schach"))
            ' Written straight to the settings while the form is still open, so the next Start has
            ' to read the option again rather than keep the value from loading.
            SaveSetting("MiniSpell", "settings", "umlaut", "1")
            ' With umlaut "1" each letter is spelled alone: S to Samuel, c to Cäsar, h to
            ' Heinrich.
            Assert.Equal(New String() {"Samuel", "Cäsar", "Heinrich", "Anton", "Cäsar", "Heinrich", ""}, Spell(frm, "Schach"))
        End Using
    End Sub

    <Fact>
    Public Sub Loeschen_ClearsInputAndResult()
        Using options As New StoredOptions("0", "1"), frm As New MiniSpell.Form1
            frm.Show()
            Spell(frm, "Ab")
            frm.btnLoeschen.PerformClick()
            Assert.Equal("", frm.txtEingabe.Text)
            Assert.Equal("", frm.txtErgebnis.Text)
        End Using
    End Sub

End Class
