''' <summary>
''' A notebook-style editor form: a rich text box docked in PanelFoglio holds the text, and
''' PanelImmagine shows a ruled sheet drawn as a bitmap in its background. Font size, colours and
''' the highlight option are kept in My.Settings. Each change to them calls DisegnaFoglioRighe,
''' which gets the line spacing from RecuperaIntervalli, reapplies the font and redraws the sheet.
''' TextChanged clears DatiSalvati. New, Open and closing the form then go through
''' MostraMessaggiSalvataggio, which passes an action name to the save methods so the pending action
''' runs after a successful save.
''' </summary>
Public Class FormQuaderno

    Private WithEvents RTB_Trasparente As New RichTextBoxTrasparente
    ''' <summary>
    ''' Y coordinate, in pixels from the top of the bitmap, of the first ruled line.
    ''' </summary>
    Dim Partenza As Integer = 23 'pixel
    ''' <summary>
    ''' Height of the writing band between the middle pair of lines, while intervalloMaggiore is the
    ''' gap above and below that band. Only RecuperaIntervalli sets them.
    ''' </summary>
    Dim intervalloMinore As Integer
    Dim intervalloMaggiore As Integer
    ''' <summary>
    ''' True means there are no unsaved edits.
    ''' </summary>
    Dim DatiSalvati As Boolean = True
    ''' <summary>
    ''' "Senza Nome" marks an untitled document: any comparison with it sends saving to Save As.
    ''' </summary>
    Dim NomeDocumento As String = "Senza Nome"
    ''' <summary>
    ''' Stored with a trailing backslash so that SalvaDocumento can append NomeDocumento directly.
    ''' </summary>
    Dim NomeCartellaDocumento As String = ""

    ''' <summary>
    ''' Stays False until the first complete DisegnaFoglioRighe, so the CheckedChanged raised when
    ''' ImpostaControlli sets the check box at load neither writes the setting back nor redraws
    ''' early.
    ''' </summary>
    Dim attivo As Boolean = False


    Private Sub FormQuaderno_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.DoubleBuffered = True
        ' The controls must be set before attivo turns True, and the text box must be added before
        ' the first redraw reapplies its font.
        ImpostaControlli()
        CreaFoglioRighe()
        DisegnaFoglioRighe()
    End Sub

    Private Sub FormQuaderno_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Unsaved text waits for the answer to the save question; the close that Application.Exit
        ' then causes goes through.
        If DatiSalvati OrElse e.CloseReason = CloseReason.ApplicationExitCall Then Exit Sub
        e.Cancel = True
        MostraMessaggiSalvataggio("Esci")
    End Sub

    Private Sub FormQuaderno_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        DisegnaFoglioRighe()
    End Sub

    Private Sub ImpostaControlli()
        CheckBoxSelezionaArea.Checked = My.Settings.EvidenziaSpazioScrittura
        ButtonColoreSpazioScrittura.BackColor = My.Settings.ColoreSpazioScrittura

        ' Maps the stored size to track bar positions 1 to 6. A size outside the list leaves the
        ' track bar where it was.
        Select Case My.Settings.DimensioneFont
            Case 24
                TrackBarDimensioneFont.Value = 1
            Case 30
                TrackBarDimensioneFont.Value = 2
            Case 36
                TrackBarDimensioneFont.Value = 3
            Case 42
                TrackBarDimensioneFont.Value = 4
            Case 50
                TrackBarDimensioneFont.Value = 5
            Case 58
                TrackBarDimensioneFont.Value = 6
        End Select
    End Sub

    Private Sub CreaFoglioRighe()

        ' Sets up the text box once. With no scroll bars, the text box is docked to fill
        ' PanelFoglio.
        RTB_Trasparente.Font = CaricaCorsivo(My.Settings.DimensioneFont, FontStyle.Regular)
        RTB_Trasparente.BorderStyle = BorderStyle.None
        RTB_Trasparente.ForeColor = Color.Black
        RTB_Trasparente.Dock = DockStyle.Fill
        RTB_Trasparente.ScrollBars = RichTextBoxScrollBars.None
        PanelFoglio.Controls.Add(RTB_Trasparente)


    End Sub

    Private Sub DisegnaFoglioRighe()
        ' The spacing must be read first, because it may also reset an unknown font size to 24
        ' before the font is loaded.
        RecuperaIntervalli()
        RTB_Trasparente.Font = CaricaCorsivo(My.Settings.DimensioneFont, FontStyle.Regular)

        ' The font is reapplied to all existing text so that it matches the new line spacing. The
        ' caret and selection are put back afterwards.
        Dim inizio As Integer = RTB_Trasparente.SelectionStart
        Dim lunghezza As Integer = RTB_Trasparente.SelectionLength
        RTB_Trasparente.SelectionStart = 0
        RTB_Trasparente.SelectionLength = RTB_Trasparente.Text.Length

        RTB_Trasparente.SelectionFont = CaricaCorsivo(My.Settings.DimensioneFont, FontStyle.Regular)
        RTB_Trasparente.Select(inizio, lunghezza)

        Dim larghezzaImmagine As Integer = PanelImmagine.Width
        Dim altezzaImmagine As Integer = PanelImmagine.Height
        If larghezzaImmagine <= 0 OrElse altezzaImmagine <= 0 Then Exit Sub
        Dim immagine As New Bitmap(larghezzaImmagine, altezzaImmagine)
        Using g As Graphics = Graphics.FromImage(immagine)

            g.Clear(My.Settings.ColoreFoglio)
            Dim pen As Pen = New Pen(My.Settings.ColorePenna, My.Settings.SpessorePenna)
            Dim brush As SolidBrush = New SolidBrush(My.Settings.ColoreSpazioScrittura)
            Dim x As Integer = 0, y As Integer = Partenza
            Dim w As Integer = larghezzaImmagine

            ' Each pass draws three lines, 41 pixels in all at size 24. Starting at 23, lines fall
            ' at 23, 39, 48, the next group at 64, 80, 89, and so on, with the band 39 to 48
            ' filled when highlighting is on. The loop runs at least once, and the last group may
            ' extend past the bottom edge, where it is clipped.
            Do
                g.DrawLine(pen, x, y, w, y)
                y += intervalloMaggiore

                If My.Settings.EvidenziaSpazioScrittura Then
                    g.FillRectangle(brush, New Rectangle(x, y, larghezzaImmagine, intervalloMinore))
                End If

                g.DrawLine(pen, x, y, w, y)
                y += intervalloMinore
                g.DrawLine(pen, x, y, w, y)
                y += intervalloMaggiore

            Loop While y <= altezzaImmagine
            pen.Dispose()
            brush.Dispose()
        End Using
        ' Disposing the previous image prevents a bitmap from being left undisposed on every
        ' resize or setting change.
        If PanelImmagine.BackgroundImage IsNot Nothing Then PanelImmagine.BackgroundImage.Dispose()
        PanelImmagine.BackgroundImage = immagine
        attivo = True
    End Sub

    Private Sub RecuperaIntervalli()

        ' Larger fonts get proportionally larger gaps. For example, 58 gives a band of 23 pixels
        ' with 38-pixel gaps.
        Select Case My.Settings.DimensioneFont
            Case 24
                intervalloMinore = 9
                intervalloMaggiore = 16
            Case 30
                intervalloMinore = 11
                intervalloMaggiore = 20
            Case 36
                intervalloMinore = 14
                intervalloMaggiore = 24
            Case 42
                intervalloMinore = 16
                intervalloMaggiore = 28
            Case 50
                intervalloMinore = 20
                intervalloMaggiore = 33
            Case 58
                intervalloMinore = 23
                intervalloMaggiore = 38
            ' Any size outside the table is reset to 24 and saved. This table, ImpostaControlli
            ' and TrackBarDimensioneFont_Scroll must list the same six sizes.
            Case Else
                intervalloMinore = 9
                intervalloMaggiore = 16
                My.Settings.DimensioneFont = 24
        End Select
    End Sub

    Private Sub TrackBarDimensioneFont_Scroll(sender As Object, e As EventArgs) Handles TrackBarDimensioneFont.Scroll

        ' Positions outside 1 to 6 leave the stored size unchanged, although the sheet is still
        ' redrawn.
        Select Case TrackBarDimensioneFont.Value
            Case 1
                My.Settings.DimensioneFont = 24
            Case 2
                My.Settings.DimensioneFont = 30
            Case 3
                My.Settings.DimensioneFont = 36
            Case 4
                My.Settings.DimensioneFont = 42
            Case 5
                My.Settings.DimensioneFont = 50
            Case 6
                My.Settings.DimensioneFont = 58
        End Select
        DisegnaFoglioRighe()
    End Sub

    Private Sub ButtonColoreSpazioScrittura_Click(sender As Object, e As EventArgs) Handles ButtonColoreSpazioScrittura.Click
        Dim colore As New ColorDialog
        colore.FullOpen = True
        colore.Color = My.Settings.ColoreSpazioScrittura
        ' Any result other than Cancel applies the colour to both the button and the setting
        ' before redrawing.
        If colore.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            ButtonColoreSpazioScrittura.BackColor = colore.Color
            My.Settings.ColoreSpazioScrittura = colore.Color
            DisegnaFoglioRighe()
        End If


    End Sub

    Private Sub CheckBoxSelezionaArea_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxSelezionaArea.CheckedChanged

        If attivo = False Then Exit Sub
        My.Settings.EvidenziaSpazioScrittura = CheckBoxSelezionaArea.Checked
        DisegnaFoglioRighe()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        FormInformazioni.ShowDialog()
    End Sub


    Private Sub MostraMessaggiSalvataggio(MessaggioAzione As String)
        Dim Risposta As MsgBoxResult
        ' Yes saves and then runs the action. No runs the action directly, discarding the edits.
        ' Cancel does nothing, leaving the document and the form as they were.
        Risposta = MsgBox("Il documento è stato modificato. Vuoi salvarlo?", MsgBoxStyle.YesNoCancel, "Salvo il documento?")
        Select Case Risposta
            Case MsgBoxResult.Yes

                ' The untitled sentinel forces Save As, because no path is known yet.
                If NomeDocumento = "Senza Nome" Then

                    SalvaDocumentoConNome(MessaggioAzione)

                Else
                    SalvaDocumento(MessaggioAzione)

                End If

            Case MsgBoxResult.No

                Select Case MessaggioAzione
                    Case "NuovoFile"
                        NuovoFile()
                    Case "ApriFile"
                        ApriFile()
                    Case "Esci"
                        Application.Exit()
                End Select

            Case MsgBoxResult.Cancel

        End Select
    End Sub


    Private Sub SalvaDocumentoConNome(MessaggioAzione As String)

        ' If the dialog is cancelled, nothing is saved, the name stays the same and the pending
        ' action is not run.
        Dim percorso As New SaveFileDialog

        percorso.AddExtension = True
        ' When the typed name has no extension, rtf is added.
        percorso.DefaultExt = "rtf"

        If percorso.ShowDialog = DialogResult.OK Then
            RTB_Trasparente.SaveFile(percorso.FileName, RichTextBoxStreamType.RichText)

            NomeDocumento = System.IO.Path.GetFileName(percorso.FileName)
            NomeCartellaDocumento = System.IO.Path.GetDirectoryName(percorso.FileName) & "\"

            Select Case MessaggioAzione
                Case "NuovoFile"
                    NuovoFile()
                Case "ApriFile"
                    ApriFile()
                Case "Esci"
                    Application.Exit()
            End Select

            ' Set after the action. NuovoFile and ApriFile already set it themselves, so this
            ' matters mainly for the plain Save paths.
            DatiSalvati = True
        End If

    End Sub

    Private Sub SalvaDocumento(MessaggioAzione As String)

        ' The path is the stored folder, which ends in a backslash, followed by the file name.
        RTB_Trasparente.SaveFile(NomeCartellaDocumento & NomeDocumento, RichTextBoxStreamType.RichText)

        Select Case MessaggioAzione
            Case "NuovoFile"
                NuovoFile()
            Case "ApriFile"
                ApriFile()
            Case "Esci"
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
        ' Clear changes the text, which through TextChanged sets DatiSalvati to False, so it is
        ' set back afterwards. The folder is kept, but the untitled name sends the next save to
        ' Save As.
        RTB_Trasparente.Clear()
        NomeDocumento = "Senza Nome"
        DatiSalvati = True
        DisegnaFoglioRighe()
    End Sub

    Private Sub ApriToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ApriToolStripMenuItem.Click
        If DatiSalvati Then
            ApriFile()
        Else
            MostraMessaggiSalvataggio("ApriFile")
        End If

    End Sub

    Private Sub ApriFile()
        Dim percorso As New OpenFileDialog
        percorso.Multiselect = False
        ' Only .rtf files are listed, matching the RichText format used for loading.
        percorso.Filter = "*.rtf|*.rtf"
        If percorso.ShowDialog = DialogResult.OK Then
            ' Loading also raises TextChanged, so DatiSalvati is set back to True after the name
            ' and folder are recorded. The redraw then reapplies the current cursive font to the
            ' loaded text.
            RTB_Trasparente.LoadFile(percorso.FileName, RichTextBoxStreamType.RichText)
            NomeDocumento = System.IO.Path.GetFileName(percorso.FileName)
            NomeCartellaDocumento = System.IO.Path.GetDirectoryName(percorso.FileName) & "\"
            DatiSalvati = True
            DisegnaFoglioRighe()

        End If
    End Sub

    Private Sub SalvaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalvaToolStripMenuItem.Click
        If NomeDocumento = "Senza Nome" Then
            ' An empty action name matches no case in the save methods, so nothing follows the
            ' save.
            SalvaDocumentoConNome("")
        Else
            SalvaDocumento("")
        End If
    End Sub

    Private Sub SalvaConNomeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalvaConNomeToolStripMenuItem.Click
        SalvaDocumentoConNome("")
    End Sub


    Private Sub ButtonColoreCaratteri_Click(sender As Object, e As EventArgs) Handles ButtonColoreCaratteri.Click
        Dim coloreCaratteri As New ColorDialog
        ' The dialog opens on the selection's current colour. Focus goes back to the text box even
        ' after a cancel.
        coloreCaratteri.Color = RTB_Trasparente.SelectionColor
        If coloreCaratteri.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            RTB_Trasparente.SelectionColor = coloreCaratteri.Color
        End If
        RTB_Trasparente.Focus()
    End Sub

    Private Sub ButtonAllineaSinistra_Click(sender As Object, e As EventArgs) Handles ButtonAllineaSinistra.Click
        ' Applies to the paragraphs touched by the current selection.
        RTB_Trasparente.SelectionAlignment = HorizontalAlignment.Left
    End Sub

    Private Sub ButtonAllineaCentro_Click(sender As Object, e As EventArgs) Handles ButtonAllineaCentro.Click
        RTB_Trasparente.SelectionAlignment = HorizontalAlignment.Center
    End Sub


    Private Sub RTB_Trasparente_TextChanged(sender As Object, e As EventArgs) Handles RTB_Trasparente.TextChanged
        ' Any text change, including one made by code, marks the document as unsaved.
        DatiSalvati = False
    End Sub


End Class
