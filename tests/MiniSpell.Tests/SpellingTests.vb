<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class SpellingTests

    <Fact>
    Public Sub Start_SpellsSchChDigitAndSpace()
        Using frm As New MiniSpell.Form1
            frm.Show()
            frm.txtEingabe.Text = "Schach 7"
            frm.btnStart.PerformClick()
            Assert.Equal(New String() {"Schule", "Anton", "Charlotte", "<Leerzeichen>", "Sieben", ""}, _
                         frm.txtErgebnis.Text.Split(New String() {vbCrLf}, StringSplitOptions.None))
        End Using
    End Sub

End Class
