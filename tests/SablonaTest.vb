''' <summary>
''' Exercises saving, loading, renaming, copying and deleting named templates on the Hlavni form by
''' setting its controls and clicking its buttons directly. Uloz fills in a name and an invoice
''' number, then triggers save. Seznam reads the CBSablona items back as one comma-joined string.
''' Each test calls Slozka before Otevri and closes the form at the end. Reopening the form checks
''' that templates were persisted.
''' </summary>
Public Class SablonaTest

    Private Shared Function Seznam(hl As ImportSeznamuDokladu.Hlavni) As String
        ' Items keep display order, so "A,B" checks order as well as content, and an empty list
        ' yields "".
        Return String.Join(",", hl.CBSablona.Items.Cast(Of String))
    End Function

    Private Shared Sub Uloz(hl As ImportSeznamuDokladu.Hlavni, nazev As String, cisFak As Integer)
        hl.CBSablona.Text = nazev
        hl.NUDCisFak.Value = cisFak
        hl.BSaveImp.PerformClick()
    End Sub

    <Fact>
    Public Sub SablonySeUkladajiNacitajiPodleTypuAPrezijiRestart()
        Slozka()
        Dim hl As ImportSeznamuDokladu.Hlavni = Otevri()
        hl.NUDCastCelk.Value = 5
        hl.TBDatum.Text = "dd.mm.rrrr"
        Uloz(hl, "A", 3)
        Uloz(hl, "B", 4)
        ' Reset to 0 so that selecting A must restore 5 from the stored template.
        hl.NUDCastCelk.Value = 0
        hl.CBSablona.SelectedItem = "A"
        Assert.Equal(3, hl.NUDCisFak.Value)
        Assert.Equal(5, hl.NUDCastCelk.Value)
        Assert.Equal("dd.mm.rrrr", hl.TBDatum.Text)
        ' Templates are listed per document type: the received-invoice list is empty, while
        ' switching back to RBFakV shows A and B again.
        hl.RBFakP.Checked = True
        Assert.Equal("", Seznam(hl))
        hl.RBFakV.Checked = True
        Assert.Equal("A,B", Seznam(hl))
        hl.Close()
        hl = Otevri()
        Assert.Equal("A,B", Seznam(hl))
        hl.CBSablona.SelectedItem = "B"
        Assert.Equal(4, hl.NUDCisFak.Value)
        hl.Close()
    End Sub

    <Fact>
    Public Sub PrejmenovaniKopieASmazani()
        Slozka()
        Dim hl As ImportSeznamuDokladu.Hlavni = Otevri()
        Uloz(hl, "A", 3)
        Uloz(hl, "B", 4)
        Dim okno As ZALNOVIA.SablRename = Pole(Of ZALNOVIA.SablRename)(hl, "SablNastRen")
        Dim nazev As TextBox = Pole(Of TextBox)(okno, "TBNazev")
        hl.CBSablona.Text = "A"
        ' Rename opens SablRename prefilled with the current name and disables the main form until
        ' the dialog finishes.
        hl.BRenameSabl.PerformClick()
        Assert.False(hl.Enabled)
        Assert.Equal("A", nazev.Text)
        ' An empty name is rejected with an error message, and the dialog stays open.
        nazev.Text = ""
        Pole(Of Button)(okno, "BOk").PerformClick()
        Assert.Equal({"Chyba: Není zadán název šablony."}, Zpravy)
        Assert.True(okno.Visible)
        nazev.Text = "C"
        Pole(Of Button)(okno, "BOk").PerformClick()
        Assert.True(hl.Enabled)
        Assert.False(okno.Visible)
        ' The renamed template C keeps A's invoice number 3.
        Assert.Equal(3, hl.NUDCisFak.Value)
        hl.CBSablona.Text = "B"
        ' Copying B as D appends D after the existing items and loads B's values.
        hl.BKopieSabl.PerformClick()
        nazev.Text = "D"
        Pole(Of Button)(okno, "BOk").PerformClick()
        Assert.Equal("C,B,D", Seznam(hl))
        Assert.Equal(4, hl.NUDCisFak.Value)
        hl.CBSablona.Text = "D"
        hl.BDelSabl.PerformClick()
        Assert.Equal("C,B", Seznam(hl))
        hl.CBSablona.SelectedItem = "C"
        Assert.Equal(3, hl.NUDCisFak.Value)
        hl.BRenameSabl.PerformClick()
        ' Closing the dialog without OK re-enables the main form and leaves the list unchanged.
        okno.Close()
        Assert.True(hl.Enabled)
        Assert.Equal("C,B", Seznam(hl))
        hl.Close()
    End Sub

    <Fact>
    Public Sub BezNazvuSeNazevVyzadaAZrusenimSeNicNeulozi()
        Slozka()
        Dim hl As ImportSeznamuDokladu.Hlavni = Otevri()
        hl.NUDCisFak.Value = 2
        ' With no template name entered, saving prompts for one; cancelling that prompt stores
        ' nothing.
        Odpovez(Sub(f) f.Controls.OfType(Of Button).First(Function(b) b.Text = "Zrušit").PerformClick())
        hl.BSaveImp.PerformClick()
        Assert.Equal("", Seznam(hl))
        Odpovez(Sub(f)
                    f.Controls.OfType(Of TextBox).Single.Text = "E"
                    f.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                End Sub)
        hl.BSaveImp.PerformClick()
        Assert.Equal("E", Seznam(hl))
        ' Only the second recorded message is checked here, and it must begin with the
        ' missing-name error.
        Assert.Equal(2, Zpravy.Count)
        Assert.StartsWith("Chyba: Není zadán název šablony - nelze uložit.", Zpravy(1))
        hl.Close()
    End Sub

End Class
