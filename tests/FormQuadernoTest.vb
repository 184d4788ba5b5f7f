''' <summary>
''' Drives FormQuaderno as a user would: the form is shown under Xvfb and its controls are clicked.
''' The modal dialogs are answered by a timer that finds the open dialog and presses one of its
''' buttons, in the order the answers were queued.
''' </summary>
Public Class FormQuadernoTest
    Implements IDisposable

    ''' <summary>
    ''' Runs FormQuaderno through its menus, buttons and track bar and checks the settings, the text
    ''' box, its private fields and the pixels of the background image. Each test builds the form
    ''' with Apri, queues one answer per dialog it expects with Premi, Scegli or NomeFile, and only
    ''' then triggers the action, because the click blocks until the dialog closes. Rispondi, on a
    ''' timer that ticks inside the modal loop, takes answers in queue order. Any dialog left
    ''' unanswered is cancelled and its title recorded, so Dispose fails that test. The shared
    ''' default settings are reset in the constructor, which xUnit runs before every test.
    ''' </summary>
    Private ReadOnly Impostazioni As Global.QuadernoQuadretti.My.MySettings = Global.QuadernoQuadretti.My.MySettings.Default
    ''' <summary>
    ''' Answers for the next dialogs, oldest first; each one receives the open dialog form.
    ''' </summary>
    Private ReadOnly Risposte As New Queue(Of Action(Of Form))
    ''' <summary>
    ''' Titles of dialogs that opened with no answer queued; must stay empty.
    ''' </summary>
    Private ReadOnly Inattesi As New List(Of String)
    Private ReadOnly Orologio As New Timer With {.Interval = 100}
    ''' <summary>
    ''' A fresh random folder under the temp path, so file tests never meet files from earlier runs.
    ''' </summary>
    Private ReadOnly Cartella As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private Finestra As FormQuaderno

    Public Sub New()
        Impostazioni.DimensioneFont = 24
        Impostazioni.EvidenziaSpazioScrittura = True
        Impostazioni.ColoreSpazioScrittura = Color.LightYellow
        Directory.CreateDirectory(Cartella)
        AddHandler Orologio.Tick, AddressOf Rispondi
        Orologio.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The timer goes first, so no tick can reach a window that is already disposed.
        Orologio.Dispose()
        Finestra?.Dispose()
        Directory.Delete(Cartella, True)
        Assert.Empty(Inattesi)
    End Sub

    Private Sub Rispondi(sender As Object, e As EventArgs)
        ' The last visible modal form is taken, so a dialog opened from another dialog is answered
        ' before its parent.
        Dim Dialogo As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If Dialogo Is Nothing Then Return
        If Risposte.Count = 0 Then
            Inattesi.Add(Dialogo.Text)
            ' Setting DialogResult closes the dialog, so the test goes on and fails later in
            ' Dispose instead of hanging.
            Dialogo.DialogResult = DialogResult.Cancel
        Else
            Risposte.Dequeue()(Dialogo)
        End If
    End Sub

    Private Sub Premi(Bottone As String, Optional Prima As Action(Of Form) = Nothing)
        ' The action runs only when its dialog appears. First throws if no button carries that
        ' exact text.
        Risposte.Enqueue(Sub(Dialogo)
                             If Prima IsNot Nothing Then Prima(Dialogo)
                             Dialogo.Controls.OfType(Of Button).First(Function(b) b.Text = Bottone).PerformClick()
                         End Sub)
    End Sub

    Private Sub Scegli(Colore As Color, Optional Bottone As String = "OK")
        ' Reads the dialog form's non-public instance field "owner" as the ColorDialog and sets
        ' its Color, then presses the button, so the form reads the chosen colour.
        Premi(Bottone, Sub(Dialogo) CType(Dialogo.GetType().GetField("owner", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Dialogo), ColorDialog).Color = Colore)
    End Sub

    Private Function NomeFile(Nome As String, Bottone As String) As String
        Dim Percorso As String = Path.Combine(Cartella, Nome)
        ' Types the full path into the dialog's editable combo box before pressing the button. The
        ' path is returned so the test can read the file afterwards.
        Premi(Bottone, Sub(Dialogo) Dialogo.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = Percorso)
        Return Percorso
    End Function

    Private Sub Apri()
        Finestra = New FormQuaderno()
        Finestra.Show()
        ' Lets Load and the pending layout and paint messages run before the test inspects
        ' anything.
        Application.DoEvents()
    End Sub

    Private Function Privato(Nome As String) As Object
        Return GetType(FormQuaderno).GetField(Nome, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Finestra)
    End Function

    Private ReadOnly Property Testo As RichTextBox
        Get
            Return Privato("_RTB_Trasparente")
        End Get
    End Property

    Private Function Pixel(X As Integer, Y As Integer) As Integer
        ' Compared with ToArgb because Color equality also compares names, so a named colour and
        ' the same ARGB value would not be equal.
        Return CType(Finestra.PanelImmagine.BackgroundImage, Bitmap).GetPixel(X, Y).ToArgb()
    End Function

    Private Sub Scrivi(Parole As String)
        ' Puts the caret at the end and replaces the empty selection, appending text as typing
        ' would.
        Testo.SelectionStart = Testo.TextLength
        Testo.SelectedText = Parole
    End Sub

    <Fact>
    Public Sub AllAvvioIlFoglioHaIQuadrettiELeRighePerLaDimensioneSalvata()
        Apri()
        Assert.Equal("Quaderno a quadretti", Finestra.Text)
        Dim Penna As Integer = Impostazioni.ColorePenna.ToArgb()
        Assert.Equal(Penna, Pixel(100, 29))
        Assert.Equal(Penna, Pixel(100, 56))
        Assert.Equal(Penna, Pixel(23, 70))
        Assert.Equal(Color.LightYellow.ToArgb(), Pixel(100, 40))
        Assert.Equal(Impostazioni.ColoreFoglio.ToArgb(), Pixel(100, 70))
        Assert.Equal(24, Testo.Font.Size)
    End Sub

    <Fact>
    Public Sub LeImpostazioniSopravvivonoAlRiavvio()
        ' Mono keeps this host's settings in a folder named after the test assembly: it starts empty.
        For Each Ditta As String In Directory.GetDirectories(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData))
            For Each Vecchia As String In Directory.GetDirectories(Ditta, "QuadernoQuadretti.Tests_*")
                Directory.Delete(Vecchia, True)
            Next
        Next
        Dim Prima As New Global.QuadernoQuadretti.My.MySettings()
        Prima.DimensioneFont = 42
        ' Save writes to disk; a second instance must read 42 back, and it also expects
        ' LightYellow for a value this test never sets on either instance.
        Prima.Save()
        Dim Dopo As New Global.QuadernoQuadretti.My.MySettings()
        Assert.Equal(42, Dopo.DimensioneFont)
        Assert.Equal(Color.LightYellow.ToArgb(), Dopo.ColoreSpazioScrittura.ToArgb())
    End Sub

    <Fact>
    Public Sub UnaDimensioneSconosciutaTornaA24EVieneSalvata()
        ' Not a size the form offers: on load the form puts back 24, saves it and sets the track
        ' bar to 1.
        Impostazioni.DimensioneFont = 99
        Apri()
        Assert.Equal(24, Impostazioni.DimensioneFont)
        Assert.Equal(1, Finestra.TrackBarDimensioneFont.Value)
        Assert.Equal(Impostazioni.ColorePenna.ToArgb(), Pixel(100, 29))
    End Sub

    <Fact>
    Public Sub IlTestoScrittoStaSulFoglioTrasparente()
        Apri()
        Assert.Same(Finestra.PanelFoglio, Testo.Parent)
        Assert.Equal(DockStyle.Fill, Testo.Dock)
        Assert.Equal(0, Testo.BackColor.A)
        Scrivi("ciao")
        Assert.Equal("ciao", Testo.Text)
        Assert.False(Privato("DatiSalvati"))
    End Sub

    <Fact>
    Public Sub LaBarraCambiaFontEQuadretti()
        Apri()
        Scrivi("ciao")
        Testo.Select(1, 2)
        Finestra.TrackBarDimensioneFont.Value = 3
        ' Setting Value raises no Scroll, so OnScroll is called as a drag would call it. Position
        ' 3 must give 36, and the selection 1, 2 must be kept.
        GetType(TrackBar).GetMethod("OnScroll", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Finestra.TrackBarDimensioneFont, {EventArgs.Empty})
        Assert.Equal({1, 2}, {Testo.SelectionStart, Testo.SelectionLength})
        Assert.Equal(36, Impostazioni.DimensioneFont)
        Assert.Equal(36, Testo.Font.Size)
        Testo.SelectAll()
        Assert.Equal(36, Testo.SelectionFont.Size)
        Assert.Equal(Impostazioni.ColorePenna.ToArgb(), Pixel(100, 33))
        Assert.Equal(Impostazioni.ColorePenna.ToArgb(), Pixel(100, 74))
        Assert.Equal(Color.LightYellow.ToArgb(), Pixel(100, 29 + 27))
    End Sub

    <Fact>
    Public Sub EvidenziaRigaAccendeESpegneLeRighe()
        Apri()
        ' Setting Checked raises CheckedChanged, which must store the setting and redraw the
        ' lines.
        Finestra.CheckBoxSelezionaArea.Checked = False
        Assert.False(Impostazioni.EvidenziaSpazioScrittura)
        Assert.Equal(Impostazioni.ColoreFoglio.ToArgb(), Pixel(100, 40))
        Finestra.CheckBoxSelezionaArea.Checked = True
        Assert.True(Impostazioni.EvidenziaSpazioScrittura)
        Assert.Equal(Color.LightYellow.ToArgb(), Pixel(100, 40))
    End Sub

    <Fact>
    Public Sub ColoreRigaCambiaRigheEBottoneEAnnullaLoLascia()
        Apri()
        Scegli(Color.Red)
        Finestra.ButtonColoreSpazioScrittura.PerformClick()
        Assert.Equal(Color.Red.ToArgb(), Impostazioni.ColoreSpazioScrittura.ToArgb())
        Assert.Equal(Color.Red.ToArgb(), Finestra.ButtonColoreSpazioScrittura.BackColor.ToArgb())
        Assert.Equal(Color.Red.ToArgb(), Pixel(100, 40))
        ' Cancel must leave the stored colour at red.
        Scegli(Color.Blue, "Cancel")
        Finestra.ButtonColoreSpazioScrittura.PerformClick()
        Assert.Equal(Color.Red.ToArgb(), Impostazioni.ColoreSpazioScrittura.ToArgb())
    End Sub

    <Fact>
    Public Sub IlColoreDelTestoVaAlTestoSelezionato()
        Apri()
        Scrivi("rosso")
        Testo.SelectAll()
        Scegli(Color.Red)
        Finestra.ButtonColoreCaratteri.PerformClick()
        Testo.SelectAll()
        Assert.Equal(Color.Red.ToArgb(), Testo.SelectionColor.ToArgb())
    End Sub

    <Fact>
    Public Sub AllineaASinistraEAlCentro()
        Apri()
        Scrivi("riga")
        Finestra.ButtonAllineaCentro.PerformClick()
        Assert.Equal(HorizontalAlignment.Center, Testo.SelectionAlignment)
        Finestra.ButtonAllineaSinistra.PerformClick()
        Assert.Equal(HorizontalAlignment.Left, Testo.SelectionAlignment)
    End Sub

    <Fact>
    Public Sub NuovoChiedePrimaSeModificatoEPoiPulisce()
        Apri()
        Scrivi("da buttare")
        Premi("Cancel")
        ' Cancel on the unsaved-changes question keeps the text; No then discards it.
        Finestra.NuovoToolStripMenuItem.PerformClick()
        Assert.Equal("da buttare", Testo.Text)
        Premi("No")
        Finestra.NuovoToolStripMenuItem.PerformClick()
        Assert.Equal("", Testo.Text)
        Assert.Equal("Senza Nome", Privato("NomeDocumento"))
        ' The sheet is now empty and unchanged, so no question may appear; a dialog here would end
        ' up in Inattesi.
        Finestra.NuovoToolStripMenuItem.PerformClick()
    End Sub

    <Fact>
    Public Sub ApriCaricaUnRtfSenzaSegnarloModificato()
        Dim Percorso As String = Path.Combine(Cartella, "aperto.rtf")
        File.WriteAllText(Percorso, "{\rtf1\ansi testo aperto\par}")
        Apri()
        Scrivi("vecchio")
        ' Queue order follows dialog order: No to the question about "vecchio", then the file to
        ' open.
        Premi("No")
        NomeFile("aperto.rtf", "Open")
        Finestra.ApriToolStripMenuItem.PerformClick()
        Assert.Equal("testo aperto", Testo.Text.Trim())
        Assert.Equal("aperto.rtf", Privato("NomeDocumento"))
        Assert.True(Privato("DatiSalvati"))
    End Sub

    <Fact>
    Public Sub SalvaChiedeIlNomeSoloLaPrimaVolta()
        Apri()
        Scrivi("prima")
        Dim Percorso As String = NomeFile("salvato.rtf", "Save")
        Finestra.SalvaToolStripMenuItem.PerformClick()
        Assert.Contains("prima", File.ReadAllText(Percorso))
        Scrivi(" seconda")
        ' Only one file dialog was queued, so this second save must write to the same path without
        ' asking.
        Finestra.SalvaToolStripMenuItem.PerformClick()
        Assert.Contains("prima seconda", File.ReadAllText(Percorso))
        Assert.True(Privato("DatiSalvati"))
    End Sub

    <Fact>
    Public Sub SalvaConNomeScriveUnRtfCheSiRilegge()
        Apri()
        Scrivi("con nome")
        Dim Percorso As String = NomeFile("nome.rtf", "Save")
        Finestra.SalvaConNomeToolStripMenuItem.PerformClick()
        Assert.Equal("nome.rtf", Privato("NomeDocumento"))
        Using Lettore As New RichTextBox()
            Lettore.LoadFile(Percorso, RichTextBoxStreamType.RichText)
            Assert.Equal("con nome", Lettore.Text.Trim())
        End Using
    End Sub

    <Fact>
    Public Sub UnSalvataggioAnnullatoNonFaIlResto()
        Apri()
        Scrivi("resta")
        ' Yes to saving, then Cancel in the save dialog: Nuovo must stop and keep the text
        ' unsaved.
        Premi("Yes")
        Premi("Cancel")
        Finestra.NuovoToolStripMenuItem.PerformClick()
        Assert.Equal("resta", Testo.Text)
        Assert.False(Privato("DatiSalvati"))
    End Sub

    <Fact>
    Public Sub InformazioniMostraNomeEVersioneEsiRiapre()
        Apri()
        Dim Letto As New List(Of String)
        For Volta As Integer = 1 To 2
            ' Before pressing OK, records the title and every label, to show the window reads the
            ' same when opened twice.
            Premi("OK", Sub(Dialogo) Letto.Add(Dialogo.Text & ": " & String.Join(", ", Dialogo.Controls.OfType(Of Label).Select(Function(l) l.Text))))
            Finestra.AboutToolStripMenuItem.PerformClick()
        Next
        Assert.Equal(Enumerable.Repeat("Informazioni: Quaderno a quadretti, Versione 1.0.0.0", 2), Letto)
    End Sub

    <Fact>
    Public Sub ChiudereConModificheChiedeDiSalvare()
        Apri()
        Scrivi("uscita")
        Premi("Cancel")
        ' Cancel stops the close, so the form is not disposed.
        Finestra.Close()
        Assert.False(Finestra.IsDisposed)
        Premi("Yes")
        Dim Percorso As String = NomeFile("uscita.rtf", "Save")
        ' Yes, then the file name: the text is saved and the form closes. Closing a form shown
        ' with Show disposes it.
        Finestra.Close()
        Assert.True(Finestra.IsDisposed)
        Assert.Contains("uscita", File.ReadAllText(Percorso))
    End Sub

    <Fact>
    Public Sub ChiudereSenzaModificheNonChiede()
        Apri()
        ' Nothing was written, so Close opens no dialog and disposes the form at once.
        Finestra.Close()
        Assert.True(Finestra.IsDisposed)
    End Sub
End Class
