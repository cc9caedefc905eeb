Imports System.IO
Imports System.Reflection
Imports QuadernoRighe.My

Public Class FormQuadernoTests
    Implements IDisposable

    ''' <summary>
    ''' The shared default settings object. The tests change it, and the form reads it at startup,
    ''' so the constructor resets it before each test.
    ''' </summary>
    Private ReadOnly Impostazioni As MySettings = MySettings.Default
    Private ReadOnly Cartella As String = Path.Combine(Path.GetTempPath(), "quaderno-prove")

    ''' <summary>
    ''' Runs before every test. It resets the settings to their defaults and replaces the temporary
    ''' folder with an empty one, so no saved value or file carries over from an earlier test.
    ''' </summary>
    Public Sub New()
        Impostazioni.Reset()
        If Directory.Exists(Cartella) Then Directory.Delete(Cartella, True)
        Directory.CreateDirectory(Cartella)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Cartella, True)
    End Sub

    ''' <summary>
    ''' Show followed by DoEvents lets the form's load and first layout run, so the sheet image and
    ''' the controls are ready before the test inspects them.
    ''' </summary>
    Private Function ApriQuaderno() As FormQuaderno
        Dim form As New FormQuaderno
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Private Function Testo(form As FormQuaderno) As RichTextBox
        ' Assumes the writing box is the first child control of PanelFoglio.
        Return CType(form.PanelFoglio.Controls(0), RichTextBox)
    End Function

    Private Function Foglio(form As FormQuaderno) As Bitmap
        Return CType(form.PanelImmagine.BackgroundImage, Bitmap)
    End Function

    ' The rows of the sheet, at x 5, that carry the ruling colour.
    Private Function Righe(form As FormQuaderno, fino As Integer) As List(Of Integer)
        Dim immagine = Foglio(form)
        ' Comparing ToArgb values makes a named colour and an equal unnamed colour match. Only
        ' column 5 is sampled, so the result is the list of y values from 0 to fino minus 1 where
        ' the ruling line crosses that column.
        Return Enumerable.Range(0, fino).Where(Function(y) immagine.GetPixel(5, y).ToArgb() = Impostazioni.ColorePenna.ToArgb()).ToList()
    End Function

    ''' <summary>
    ''' Answers the modal dialogs that open next, one action each and in order, from a Windows Forms
    ''' timer. The queue returned is empty once every action has run.
    ''' </summary>
    Private Function Rispondi(ParamArray azioni As Action(Of Form)()) As Queue(Of Action(Of Form))
        Dim coda As New Queue(Of Action(Of Form))(azioni)
        Dim ultimo As Form = Nothing
        ' A Windows Forms timer ticks on the UI thread, so it keeps firing inside the message loop
        ' of a modal dialog that is blocking the caller.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                ' Takes the most recently opened modal form. It skips the one answered last, which
                ' may still be listed while it closes, so no dialog is answered twice. If no new
                ' dialog is open, the tick does nothing and the next tick tries again.
                Dim dialogo = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f IsNot ultimo)
                If dialogo Is Nothing Then Return
                ultimo = dialogo
                coda.Dequeue()(dialogo)
                ' The timer stops itself once the last action has run. The queue is returned so
                ' the caller can check that it drained.
                If coda.Count = 0 Then timer.Dispose()
            End Sub
        timer.Start()
        Return coda
    End Function

    ''' <summary>
    ''' Clicks a button or menu item while the dialogs it opens are answered, and checks that each
    ''' of them opened.
    ''' </summary>
    Private Sub Clicca(elemento As Object, ParamArray risposte As Action(Of Form)())
        ' The answers must be queued before the click, because PerformClick does not return until
        ' every dialog it opens has closed. An empty queue afterwards proves that each expected
        ' dialog appeared.
        Dim coda = Rispondi(risposte)
        elemento.PerformClick()
        Assert.Empty(coda)
    End Sub

    Private Function Premi(testo As String) As Action(Of Form)
        ' Clicks the first button placed directly on the dialog whose text matches exactly, such
        ' as "No", "Cancel", "Yes" or "OK".
        Return Sub(f) f.Controls.OfType(Of Button)().First(Function(b) b.Text = testo).PerformClick()
    End Function

    Private Function ScegliFile(percorso As String) As Action(Of Form)
        Return Sub(f)
                   ' Types the path into the dialog's editable combo box and then confirms with
                   ' its accept button.
                   f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = percorso
                   CType(f.AcceptButton, Button).PerformClick()
               End Sub
    End Function

    Private Function ScegliColore(colore As Color) As Action(Of Form)
        Return Sub(f)
                   ' Reaches the ColorDialog through the form's non-public "owner" field, so the
                   ' chosen colour is set before OK is pressed.
                   Dim dialogo = f.GetType().GetField("owner", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)
                   CType(dialogo, ColorDialog).Color = colore
                   Premi("OK")(f)
               End Sub
    End Function

    Private Sub Scorri(form As FormQuaderno, valore As Integer)
        form.TrackBarDimensioneFont.Value = valore
        ' Setting Value alone does not raise Scroll. Invoking the protected OnScroll raises it as
        ' a user drag would, so the form's size handler runs. The tests pair the positions with
        ' sizes: 1 gives 24, 4 gives 42, 5 gives 50 and 6 gives 58.
        GetType(TrackBar).GetMethod("OnScroll", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form.TrackBarDimensioneFont, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub AvvioDisegnaIlFoglioDalleImpostazioni()
        Impostazioni.ColoreSpazioScrittura = Color.Yellow
        Using form = ApriQuaderno()
            ' The default lines are 23, 39, 48, 64, 80 and 89. Row 44 lies between 39 and 48,
            ' inside the highlighted writing space. Row 56 lies between 48 and 64, outside it.
            Assert.Equal({23, 39, 48, 64, 80, 89}, Righe(form, 100))
            Assert.Equal(Color.Yellow.ToArgb(), Foglio(form).GetPixel(5, 44).ToArgb())
            Assert.Equal(Impostazioni.ColoreFoglio.ToArgb(), Foglio(form).GetPixel(5, 56).ToArgb())
            Assert.True(form.CheckBoxSelezionaArea.Checked)
            Assert.Equal(Color.Yellow, form.ButtonColoreSpazioScrittura.BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub ScritturaInCorsivoSegnaIlDocumentoNonSalvato()
        Using form = ApriQuaderno()
            Testo(form).SelectedText = "Ciao"
            Assert.Equal("Ecolier_court", Testo(form).Font.FontFamily.Name)
            ' "Ciao" makes the document unsaved, so New asks a question. Answering No discards the
            ' text.
            Clicca(form.NuovoToolStripMenuItem, Premi("No"))
            Assert.Equal("", Testo(form).Text)
        End Using
    End Sub

    <Fact>
    Public Sub DimensioneFontRiscriveIlTestoEDiradaLeRighe()
        Using form = ApriQuaderno()
            Testo(form).SelectedText = "Ciao"
            Scorri(form, 4)
            Assert.Equal(42, Impostazioni.DimensioneFont)
            ' Selecting everything makes SelectionFont describe the whole text, so a size of 42
            ' shows that the text already written was rewritten at the new size.
            Testo(form).SelectAll()
            Assert.Equal(42, Testo(form).SelectionFont.Size)
            Assert.Equal({23, 51, 67, 95}, Righe(form, 100))
        End Using
    End Sub

    <Fact>
    Public Sub DimensioneSalvataScegliePosizioneEIntervalli()
        Impostazioni.DimensioneFont = 50
        Using form = ApriQuaderno()
            Assert.Equal(5, form.TrackBarDimensioneFont.Value)
            ' At size 50 the lines move to 23, 56 and 76, wider gaps than at the default size.
            Assert.Equal({23, 56, 76}, Righe(form, 100))
        End Using
        Impostazioni.DimensioneFont = 25
        Using form = ApriQuaderno()
            Assert.Equal(1, form.TrackBarDimensioneFont.Value)
            ' A saved 25 has no slider position. Loading picks position 1 and writes 24 back into
            ' the settings and into the writing box.
            Assert.Equal(24, Impostazioni.DimensioneFont)
            Assert.Equal(24, Testo(form).Font.Size)
            Assert.Equal({23, 39, 48, 64, 80, 89}, Righe(form, 100))
        End Using
    End Sub

    <Fact>
    Public Sub EvidenziaEColoreRiga()
        Using form = ApriQuaderno()
            form.CheckBoxSelezionaArea.Checked = False
            Assert.False(Impostazioni.EvidenziaSpazioScrittura)
            ' Unchecking the box clears the setting, and row 44 takes the plain sheet colour.
            Assert.Equal(Impostazioni.ColoreFoglio.ToArgb(), Foglio(form).GetPixel(5, 44).ToArgb())
            form.CheckBoxSelezionaArea.Checked = True
            Clicca(form.ButtonColoreSpazioScrittura, ScegliColore(Color.Red))
            Assert.Equal(Color.Red, form.ButtonColoreSpazioScrittura.BackColor)
            Assert.Equal(Color.Red, Impostazioni.ColoreSpazioScrittura)
            Assert.Equal(Color.Red.ToArgb(), Foglio(form).GetPixel(5, 44).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub ColoreEAllineamentoDellaSelezione()
        Using form = ApriQuaderno()
            Testo(form).Text = "Ciao"
            Testo(form).SelectAll()
            Clicca(form.ButtonColoreCaratteri, ScegliColore(Color.Blue))
            Assert.Equal(Color.Blue.ToArgb(), Testo(form).SelectionColor.ToArgb())
            ' Cancel leaves a selection in two colours as it is.
            Testo(form).Select(2, 2)
            Testo(form).SelectionColor = Color.Red
            Testo(form).SelectAll()
            ' Cancel must apply no colour, so the middle two characters keep the red set just
            ' before.
            Clicca(form.ButtonColoreCaratteri, Premi("Cancel"))
            Testo(form).Select(2, 2)
            Assert.Equal(Color.Red.ToArgb(), Testo(form).SelectionColor.ToArgb())
            form.ButtonAllineaCentro.PerformClick()
            Assert.Equal(HorizontalAlignment.Center, Testo(form).SelectionAlignment)
            form.ButtonAllineaSinistra.PerformClick()
            Assert.Equal(HorizontalAlignment.Left, Testo(form).SelectionAlignment)
        End Using
    End Sub

    <Fact>
    Public Sub SalvaConNomeSalvaNuovoEApri()
        Dim percorso = Path.Combine(Cartella, "compito.rtf")
        Using form = ApriQuaderno()
            Testo(form).SelectedText = "uno"
            Clicca(form.SalvaConNomeToolStripMenuItem, ScegliFile(percorso))
            Assert.Contains("uno", File.ReadAllText(percorso))

            Testo(form).SelectedText = " due"
            ' Once the document has a path, Save writes to it without asking. A dialog here would
            ' block, because nothing answers it.
            form.SalvaToolStripMenuItem.PerformClick()
            Assert.Contains("uno due", File.ReadAllText(percorso))

            ' Nothing is unsaved after Save, so New clears the text without asking.
            form.NuovoToolStripMenuItem.PerformClick()
            Assert.Equal("", Testo(form).Text)

            Clicca(form.ApriToolStripMenuItem, ScegliFile(percorso))
            ' TrimEnd ignores any trailing whitespace in the text loaded from the file.
            Assert.Equal("uno due", Testo(form).Text.TrimEnd())
        End Using
    End Sub

    <Fact>
    Public Sub DomandaDiSalvataggioSiEAnnulla()
        Dim percorso = Path.Combine(Cartella, "tre.rtf")
        Using form = ApriQuaderno()
            Testo(form).SelectedText = "tre"
            Clicca(form.NuovoToolStripMenuItem, Premi("Cancel"))
            Assert.Equal("tre", Testo(form).Text)

            ' Yes on a document without a name asks where to save it, then goes on to open a file.
            Clicca(form.ApriToolStripMenuItem, Premi("Yes"), ScegliFile(percorso), ScegliFile(percorso))
            Assert.Contains("tre", File.ReadAllText(percorso))
        End Using
    End Sub

    <Fact>
    Public Sub InformazioniMostraTitolo()
        Using form = ApriQuaderno()
            Dim titolo As String = Nothing
            Clicca(form.AboutToolStripMenuItem, Sub(f)
                                                    ' The title is read while the dialog is still open,
                                                    ' before OK closes it.
                                                    titolo = CType(f, FormInformazioni).LabelTitolo.Text
                                                    Premi("OK")(f)
                                                End Sub)
            Assert.False(String.IsNullOrEmpty(titolo))
        End Using
    End Sub

    <Fact>
    Public Sub RidimensionareRidisegnaIlFoglio()
        Using form = ApriQuaderno()
            form.Size = New Size(700, 500)
            Application.DoEvents()
            ' After the resize has been processed, the sheet bitmap has exactly the panel's new
            ' size.
            Assert.Equal(form.PanelImmagine.Size, Foglio(form).Size)
            ' The sheet's panel shrinks to nothing, as it does when the window is minimised.
            form.ClientSize = New Size(100, 40)
            ' This only passes if redrawing an empty panel raises no exception.
            Application.DoEvents()
        End Using
    End Sub

    <Fact>
    Public Sub ImpostazioniSopravvivonoAlRiavvio()
        Dim timer As New Timer With {.Interval = 300}
        AddHandler timer.Tick,
            Sub()
                timer.Dispose()
                Dim form = Application.OpenForms.OfType(Of FormQuaderno)().Single()
                Scorri(form, 6)
                form.Close()
            End Sub
        timer.Start()
        ' Runs the real application startup. The timer fires inside its message loop, moves the
        ' slider to 6 and closes the main form, which ends Run.
        MyProject.Application.Run({})
        ' Reload rereads the stored values, so 58 shows that the size was saved when the
        ' application closed.
        Impostazioni.Reload()
        Assert.Equal(58, Impostazioni.DimensioneFont)
    End Sub

    <Fact>
    Public Sub ChiudereConTestoNonSalvatoChiede()
        Dim percorso = Path.Combine(Cartella, "uscita.rtf")
        Dim apertaDopoAnnulla = False
        Dim timer As New Timer With {.Interval = 300}
        AddHandler timer.Tick,
            Sub()
                timer.Dispose()
                Dim form = Application.OpenForms.OfType(Of FormQuaderno)().Single()
                Testo(form).SelectedText = "fine"
                ' The answer is queued before Close, because Close blocks while the question about
                ' unsaved text is open.
                Rispondi(Premi("Cancel"))
                form.Close()
                ' This is checked right after Close returns. A visible form that still holds
                ' "fine" shows that Cancel stopped the close.
                apertaDopoAnnulla = form.Visible AndAlso Testo(form).Text = "fine"
                ' The second Close answers Yes and saves to the chosen path, which lets the form
                ' close and Run return.
                Rispondi(Premi("Yes"), ScegliFile(percorso))
                form.Close()
            End Sub
        timer.Start()
        Call New MyApplication().Run({})
        Assert.True(apertaDopoAnnulla)
        Assert.Contains("fine", File.ReadAllText(percorso))
    End Sub

End Class
