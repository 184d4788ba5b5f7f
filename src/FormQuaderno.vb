''' <summary>
''' A notebook-style editor: a transparent rich text box sits on a panel, and behind it another
''' panel shows a bitmap of ruled bands and vertical grid lines whose spacing follows the font size
''' kept in My.Settings. On load, ImpostaControlli, CreaFoglioRighe and DisegnaFoglioQuadretti run
''' in that order, and DisegnaFoglioQuadretti runs again on every setting change, resize, new or
''' opened file. It keeps the text's font and character offset in step with the grid. Opening, new
''' file and closing go through a yes/no/cancel save prompt whenever the text has changed since the
''' last save or load.
''' </summary>
Public Class FormQuaderno
    Private WithEvents RTB_Trasparente As New RichTextBoxTrasparente
    ''' <summary>
    ''' Grid geometry in pixels, filled by RecuperaIntervalli from the font size before each redraw.
    ''' </summary>
    Private PartenzaOrizzontale As Integer
    Private PartenzaVerticale As Integer
    Private intervallo As Integer
    ''' <summary>
    ''' Cleared by every TextChanged, including those raised by Clear and LoadFile, so those callers
    ''' set it back to True afterwards.
    ''' </summary>
    Private DatiSalvati As Boolean = True
    ''' <summary>
    ''' The value "Senza Nome" marks a document never saved, which sends saving to the Save As
    ''' dialog.
    ''' </summary>
    Private NomeDocumento As String = "Senza Nome"
    ''' <summary>
    ''' Kept with a trailing backslash so that plain concatenation with NomeDocumento gives the full
    ''' path.
    ''' </summary>
    Private NomeCartellaDocumento As String = ""
    ''' <summary>
    ''' Stays False until the first complete redraw, so the CheckedChanged raised when
    ''' ImpostaControlli sets the checkbox at load neither writes the setting nor draws.
    ''' </summary>
    Private attivo As Boolean = False


    Private Sub FormQuaderno_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.DoubleBuffered = True
        ImpostaControlli()
        CreaFoglioRighe()
        DisegnaFoglioQuadretti()
    End Sub
    Private Sub FormQuaderno_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        DisegnaFoglioQuadretti()
    End Sub
    ''' <summary>
    ''' Moves the controls to the stored settings; a font size outside the listed cases leaves the
    ''' track bar where it is.
    ''' </summary>
    Private Sub ImpostaControlli()
        CheckBoxSelezionaArea.Checked = My.Settings.EvidenziaSpazioScrittura
        ButtonColoreSpazioScrittura.BackColor = My.Settings.ColoreSpazioScrittura
        Select Case My.Settings.DimensioneFont
            Case Is = 24
                TrackBarDimensioneFont.Value = 1
            Case Is = 30
                TrackBarDimensioneFont.Value = 2
            Case Is = 36
                TrackBarDimensioneFont.Value = 3
            Case Is = 42
                TrackBarDimensioneFont.Value = 4
            Case Is = 50
                TrackBarDimensioneFont.Value = 5
            Case Is = 58
                TrackBarDimensioneFont.Value = 6
        End Select
    End Sub
    Private Sub CreaFoglioRighe()
        RTB_Trasparente.Font = ModuloCaricaFont.CaricaFont
        RTB_Trasparente.BorderStyle = BorderStyle.None
        RTB_Trasparente.ForeColor = Color.Black
        RTB_Trasparente.Dock = DockStyle.Fill
        RTB_Trasparente.ScrollBars = RichTextBoxScrollBars.None
        PanelFoglio.Controls.Add(RTB_Trasparente)
    End Sub

    ''' <summary>
    ''' Redraws the background and reapplies font and line offset to the text. The bitmap is skipped
    ''' when the panel has zero width or height, as when the form is minimized, because a Bitmap
    ''' cannot have a zero dimension.
    ''' </summary>
    Private Sub DisegnaFoglioQuadretti()
        ' Must come first: the loops below read PartenzaVerticale, PartenzaOrizzontale and
        ' intervallo, and an unlisted size is reset to 24 here.
        RecuperaIntervalli()
        RTB_Trasparente.Font = ModuloCaricaFont.CaricaFont
        ' The selection is saved before the whole text is selected and restored afterwards, so the
        ' caret stays where the user left it.
        Dim InizioSelezione As Integer = RTB_Trasparente.SelectionStart
        Dim LunghezzaSelezione As Integer = RTB_Trasparente.SelectionLength
        RTB_Trasparente.SelectionStart = 0
        RTB_Trasparente.SelectionLength = RTB_Trasparente.Text.Length
        RTB_Trasparente.Font = ModuloCaricaFont.CaricaFont 'necessario per inizializzare tutto il contenuto del testo di RTB_Trasparente
        RTB_Trasparente.SelectionStart = InizioSelezione
        RTB_Trasparente.SelectionLength = LunghezzaSelezione
        ImpostaInterlinea()
        Dim Larghezza As Integer = PanelImmagine.Width
        Dim Altezza As Integer = PanelImmagine.Height
        If Larghezza <= 0 OrElse Altezza <= 0 Then Exit Sub
        Dim BitM As Bitmap = New Bitmap(Larghezza, Altezza)
        Using g As Graphics = Graphics.FromImage(BitM)
            g.Clear(My.Settings.ColoreFoglio)
            Dim p As New Pen(My.Settings.ColorePenna, My.Settings.SpessorePenna)
            Dim B As SolidBrush = New SolidBrush(My.Settings.ColoreSpazioScrittura)
            ' The body also adds intervallo to Y, so each pass moves two intervals: it draws one
            ' band with a line at its top and bottom, then leaves one gap. At size 24 (start 29,
            ' interval 27) the bands are 29–56 and 83–110.
            For Y As Integer = PartenzaVerticale To Altezza Step intervallo

                If My.Settings.EvidenziaSpazioScrittura Then
                    g.FillRectangle(B, 0, Y, Larghezza, intervallo)
                End If

                g.DrawLine(p, 0, Y, Larghezza, Y)
                Y += intervallo
                g.DrawLine(p, 0, Y, Larghezza, Y)
            Next
            ' Vertical lines every intervallo pixels from x = 23, across the full height.
            For X As Integer = PartenzaOrizzontale To Larghezza Step intervallo
                g.DrawLine(p, X, 0, X, Altezza)
            Next
            p.Dispose()
            B.Dispose()
        End Using
        ' The new image is assigned before the old one is disposed, so the panel never holds a
        ' disposed image.
        Dim ImmaginePrecedente As Image = PanelImmagine.BackgroundImage
        PanelImmagine.BackgroundImage = BitM
        If ImmaginePrecedente IsNot Nothing Then ImmaginePrecedente.Dispose()
        attivo = True
    End Sub

    ''' <summary>
    ''' Lifts all text by a pixel offset matched to the font size so that letters sit inside the
    ''' ruled bands; sizes without their own case use 11.
    ''' </summary>
    Private Sub ImpostaInterlinea()
        Dim SpaziaturaTesto As Int32
        Select Case My.Settings.DimensioneFont
            Case Is = 24
                SpaziaturaTesto = 11
            Case Is = 30
                SpaziaturaTesto = 15
            Case Is = 36
                SpaziaturaTesto = 19
            Case Is = 42
                SpaziaturaTesto = 22
            Case Is = 50
                SpaziaturaTesto = 26
            Case Else
                SpaziaturaTesto = 11
        End Select
        ' Layout is suspended while the whole text is selected for the offset change, and the
        ' user's selection is restored before it resumes.
        RTB_Trasparente.SuspendLayout()
        Dim posizioneinizio As Integer = RTB_Trasparente.SelectionStart
        Dim posizionelunghezza As Integer = RTB_Trasparente.SelectionLength
        RTB_Trasparente.SelectAll()
        RTB_Trasparente.SelectionCharOffset = SpaziaturaTesto
        RTB_Trasparente.SelectionStart = posizioneinizio
        RTB_Trasparente.SelectionLength = posizionelunghezza
        RTB_Trasparente.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Sets the grid geometry for each supported font size. Any other stored size takes the size-24
    ''' geometry and is also written back to the settings as 24, so later reads agree with the drawn
    ''' grid.
    ''' </summary>
    Private Sub RecuperaIntervalli()
        Select Case My.Settings.DimensioneFont
            Case Is = 24
                PartenzaOrizzontale = 23
                PartenzaVerticale = 29
                intervallo = 27
            Case Is = 30
                PartenzaOrizzontale = 23
                PartenzaVerticale = 31
                intervallo = 34
            Case Is = 36
                PartenzaOrizzontale = 23
                PartenzaVerticale = 33
                intervallo = 41
            Case Is = 42
                PartenzaOrizzontale = 23
                PartenzaVerticale = 35
                intervallo = 48
            Case Is = 50
                PartenzaOrizzontale = 23
                PartenzaVerticale = 37
                intervallo = 57
            Case Else
                PartenzaOrizzontale = 23
                PartenzaVerticale = 29
                intervallo = 27
                My.Settings.DimensioneFont = 24
        End Select
    End Sub

    Private Sub TrackBarDimensioneFont_Scroll(sender As Object, e As EventArgs) Handles TrackBarDimensioneFont.Scroll
        ' Positions 1 to 5 map to sizes 24 to 50; any other position leaves the setting unchanged,
        ' and the page is still redrawn.
        Select Case TrackBarDimensioneFont.Value
            Case Is = 1
                My.Settings.DimensioneFont = 24

            Case Is = 2
                My.Settings.DimensioneFont = 30

            Case Is = 3
                My.Settings.DimensioneFont = 36

            Case Is = 4
                My.Settings.DimensioneFont = 42

            Case Is = 5
                My.Settings.DimensioneFont = 50
        End Select
        DisegnaFoglioQuadretti()
    End Sub

    Private Sub ButtonColoreSpazioScrittura_Click(sender As Object, e As EventArgs) Handles ButtonColoreSpazioScrittura.Click
        Dim SceltaColorePennaSpazioScrittura As New ColorDialog
        SceltaColorePennaSpazioScrittura.FullOpen = True
        SceltaColorePennaSpazioScrittura.Color = My.Settings.ColoreSpazioScrittura
        ' Any result but Cancel stores the colour, updates the button and redraws.
        If SceltaColorePennaSpazioScrittura.ShowDialog <> DialogResult.Cancel Then
            ButtonColoreSpazioScrittura.BackColor = SceltaColorePennaSpazioScrittura.Color
            My.Settings.ColoreSpazioScrittura = SceltaColorePennaSpazioScrittura.Color
            DisegnaFoglioQuadretti()
        End If
    End Sub

    Private Sub CheckBoxSelezionaArea_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxSelezionaArea.CheckedChanged
        ' attivo blocks this at load, when ImpostaControlli sets Checked from the saved setting.
        If attivo Then
            My.Settings.EvidenziaSpazioScrittura = CheckBoxSelezionaArea.Checked
            DisegnaFoglioQuadretti()
        End If
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        FormInformazioni.ShowDialog()
    End Sub
    Private Sub FormQuaderno_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing with unsaved changes is cancelled and the prompt is shown instead. The close
        ' that the prompt itself starts with Application.Exit has reason ApplicationExitCall, so
        ' it is let through and does not prompt again.
        If Not DatiSalvati AndAlso e.CloseReason <> CloseReason.ApplicationExitCall Then
            e.Cancel = True
            MostraMessaggiSalvataggio("Esci")
        End If
    End Sub
    Private Sub RTB_Trasparente_TextChanged(sender As Object, e As EventArgs) Handles RTB_Trasparente.TextChanged
        DatiSalvati = False
    End Sub
    ''' <summary>
    ''' MessaggioAzione names the action to resume: "NuovoFile", "ApriFile" or "Esci". Yes saves
    ''' first and then runs it, No runs it without saving, Cancel does nothing. An empty string, as
    ''' sent by the Save menu, means no follow-up.
    ''' </summary>
    Private Sub MostraMessaggiSalvataggio(MessaggioAzione As String)

        Dim Risposta As MsgBoxResult = MsgBox("Il documento è stato modificato. Vuoi salvarlo?", MsgBoxStyle.YesNoCancel, "Salvo il documento?")
        Select Case Risposta
            Case Is = MsgBoxResult.Yes
                If NomeDocumento = "Senza Nome" Then
                    SalvaDocumentoConNome(MessaggioAzione)
                Else
                    SalvaDocumento(MessaggioAzione)
                End If
            Case Is = MsgBoxResult.No
                Select Case MessaggioAzione
                    Case Is = "NuovoFile"
                        NuovoFile()
                    Case Is = "ApriFile"
                        ApriFile()
                    Case Is = "Esci"
                        Application.Exit()
                End Select


        End Select
    End Sub
    ''' <summary>
    ''' If the dialog is dismissed, nothing is saved, no follow-up runs and DatiSalvati stays as it
    ''' was.
    ''' </summary>
    Private Sub SalvaDocumentoConNome(MessaggioAzione As String)
        Dim SalvaNuovoDocumento As New SaveFileDialog()
        SalvaNuovoDocumento.AddExtension = True
        SalvaNuovoDocumento.DefaultExt = "rtf"
        If SalvaNuovoDocumento.ShowDialog() = DialogResult.OK Then
            RTB_Trasparente.SaveFile(SalvaNuovoDocumento.FileName, RichTextBoxStreamType.RichText)
            NomeDocumento = System.IO.Path.GetFileName(SalvaNuovoDocumento.FileName)
            NomeCartellaDocumento = System.IO.Path.GetDirectoryName(SalvaNuovoDocumento.FileName) & "\"
            Select Case MessaggioAzione
                Case Is = "NuovoFile"
                    NuovoFile()
                Case Is = "ApriFile"
                    ApriFile()
                Case Is = "Esci"
                    Application.Exit()
            End Select
            ' Set after the follow-up action, so it stands whether or not that action, such as an
            ' open dialog, was cancelled.
            DatiSalvati = True
        End If
    End Sub

    Private Sub SalvaDocumento(MessaggioAzione As String)
        ' Writes to the path remembered from the last save or open, with no dialog.
        RTB_Trasparente.SaveFile(NomeCartellaDocumento & NomeDocumento, RichTextBoxStreamType.RichText)
        Select Case MessaggioAzione
            Case Is = "NuovoFile"
                NuovoFile()
            Case Is = "ApriFile"
                ApriFile()
            Case Is = "Esci"
                Application.Exit()
        End Select
        DatiSalvati = True
    End Sub

    Private Sub NuovoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NuovoToolStripMenuItem.Click
        If DatiSalvati Then
            NuovoFile()
        Else
            MostraMessaggiSalvataggio("NuovoFile")
        End If
    End Sub
    Private Sub NuovoFile()
        ' Clear raises TextChanged, which is why DatiSalvati is set back to True after it. Only
        ' the name is reset; the folder is left as it was.
        RTB_Trasparente.Clear()
        NomeDocumento = "Senza Nome"
        DatiSalvati = True
        ' Reapplies font and character offset so that new typing matches the grid.
        DisegnaFoglioQuadretti()
    End Sub

    Private Sub ApriToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ApriToolStripMenuItem.Click
        If DatiSalvati Then
            ApriFile()
        Else
            MostraMessaggiSalvataggio("ApriFile")
        End If
    End Sub
    Private Sub ApriFile()
        Dim ApriDocumento As New OpenFileDialog()
        ApriDocumento.Multiselect = False
        ApriDocumento.Filter = "*.rtf|*.rtf"
        If ApriDocumento.ShowDialog() = DialogResult.OK Then
            ' Loading raises TextChanged, so DatiSalvati is reset after it, and the redraw gives
            ' the loaded text the current font and offset.
            RTB_Trasparente.LoadFile(ApriDocumento.FileName, RichTextBoxStreamType.RichText)
            NomeDocumento = System.IO.Path.GetFileName(ApriDocumento.FileName)
            NomeCartellaDocumento = System.IO.Path.GetDirectoryName(ApriDocumento.FileName) & "\"
            DatiSalvati = True
            DisegnaFoglioQuadretti()

        End If

    End Sub

    Private Sub SalvaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalvaToolStripMenuItem.Click
        If NomeDocumento = "Senza Nome" Then
            SalvaDocumentoConNome("")
        Else
            SalvaDocumento("")
        End If
    End Sub

    Private Sub SalvaConNomeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalvaConNomeToolStripMenuItem.Click
        SalvaDocumentoConNome("")
    End Sub

    Private Sub ButtonColoreCaratteri_Click(sender As Object, e As EventArgs) Handles ButtonColoreCaratteri.Click
        ' The dialog result is not checked; on Cancel the dialog's Color keeps its starting value,
        ' the selection's current colour, so assigning it back changes nothing visible.
        Dim colorDialog As New ColorDialog()
        colorDialog.Color = RTB_Trasparente.SelectionColor
        colorDialog.ShowDialog()
        RTB_Trasparente.SelectionColor = colorDialog.Color
        ' Focus returns to the text box so that typing can go on at the same selection.
        RTB_Trasparente.Focus()
    End Sub

    ''' <summary>
    ''' Alignment applies to the paragraphs touched by the current selection, or to the caret's
    ''' paragraph.
    ''' </summary>
    Private Sub ButtonAllineaSinistra_Click(sender As Object, e As EventArgs) Handles ButtonAllineaSinistra.Click
        RTB_Trasparente.SelectionAlignment = HorizontalAlignment.Left
    End Sub

    Private Sub ButtonAllineaCentro_Click(sender As Object, e As EventArgs) Handles ButtonAllineaCentro.Click
        RTB_Trasparente.SelectionAlignment = HorizontalAlignment.Center
    End Sub

End Class
