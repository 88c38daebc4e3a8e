' Main window that keeps a tree view of the current project in step with the global project object
' `prog` and opens the right editing form when a tree node is clicked. `caricaProg` rebuilds the
' wall branch by calling `aggiornaNodo` for each wall, and it runs after a new project is created
' or one is opened. Before any form is shown, `pulisciForm` hides all the others, so only one
' editing screen is visible at a time. The New and close paths ask about saving only when the
' project has walls, and `modIO` does all the saving.
Imports it.anit.base

Public Class frmMainThermophon
    Dim bSalva As Byte
    Dim m_ChildFormNumber As Integer

    Public Sub aggiornaNodo(ByRef par As clsParete, ByVal Index As Integer)

        'richiamata all'apertura di un progetto per ogni parete

        Dim nd As TreeNode
        ' Index is 1-based. If the branch has fewer nodes than Index, a new node is appended;
        ' otherwise the existing node at Index - 1 is reused and renamed. With 2 nodes, Index 3
        ' appends and Index 2 renames the second node.
        If trvProg.Nodes.Item(0).Nodes.Item("ndPareti").Nodes.Count < Index Then
            nd = New TreeNode(par.descr)
            trvProg.Nodes.Item(0).Nodes.Item("ndPareti").Nodes.Add(nd)
        Else
            nd = trvProg.Nodes.Item(0).Nodes.Item("ndPareti").Nodes(Index - 1)
            nd.Text = par.descr
        End If

        ' The click handler reads this Tag as the wall number, and a Tag of 0 marks a
        ' project-level node. So every node under a wall carries the same Index.
        nd.Tag = Index

        'aggiunta sottonodi
        If par.materiali.Count > 0 And nd.Nodes.Count = 0 Then

            Dim ndRel As TreeNode
            Dim ndUlim As New TreeNode("Verifica trasmittanze")
            ndUlim.Tag = Index
            Dim ndFattTemp As New TreeNode("Rischio muffa")
            ndFattTemp.Tag = Index
            Dim ndPress As New TreeNode("Condensa interstiziale")
            ndPress.Tag = Index
            Dim ndAsciug As New TreeNode("Tempo di asciugatura")
            ndAsciug.Tag = Index
            Dim ndTempest As New TreeNode("Verifiche estive")
            ndTempest.Tag = Index
            ndRel = New TreeNode("Relazione")
            ndRel.Tag = Index
            nd.Nodes.Add(ndUlim)
            nd.Nodes.Add(ndFattTemp)
            nd.Nodes.Add(ndPress)
            nd.Nodes.Add(ndAsciug)
            nd.Nodes.Add(ndTempest)
            nd.Nodes.Add(ndRel)
            nd.Expand()

        End If

        'cancellazione sottonodi
        If par.materiali.Count = 0 And nd.Nodes.Count > 0 Then
            For i As Integer = nd.Nodes.Count To 1 Step -1
                nd.Nodes.RemoveAt(i - 1)
            Next
        End If

    End Sub

    Private Sub SalvaToolsStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItemSalva.Click

        modIO.salva()

    End Sub


    ''' <summary>
    ''' Runs only after a close that `FormClosing` has not cancelled, so the connections stay open
    ''' if the user cancels.
    ''' </summary>
    Private Sub frmMainPan_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        If anitIO.conn.State = ConnectionState.Open Then

            anitIO.conn.Close()

        End If

        If modIO.connUte.State = ConnectionState.Open Then

            modIO.connUte.Close()

        End If

        anitIO.chiudiConnServer()

    End Sub

    Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        ' `prog` is the shared project state that every handler in this form reads, so it must
        ' exist before any menu or tree event fires.
        prog = New clsProgInvolucro

    End Sub
    Private Sub pulisciForm()

        'routine che chiude tutti i form e settaggi netti
        On Error Resume Next

        ' The forms are hidden rather than closed, so their default instances and the data they
        ' hold stay alive for the next `Show`. Any error during the loop is ignored because of `On
        ' Error Resume Next`.
        For Each frm As Form In My.Application.OpenForms
            If frm IsNot Me Then frm.Hide()
        Next

    End Sub

    ''' <summary>
    ''' Gives the space to the right of the side panel and below the menu. For a 1000×700 window
    ''' with a 200-wide panel and a 24-high menu, it returns 800×676.
    ''' </summary>
    Public Function misuraInt() As System.Drawing.Size

        Dim tmpSize As New System.Drawing.Size
        tmpSize.Width = Me.Width - pnlSx.Width
        tmpSize.Height = Me.Height - MenuStrip.Height

        misuraInt = tmpSize

    End Function

    Private Sub mnuItemNuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItemNuovo.Click

        'nuovo prog

        If prog.pareti.Count > 0 Then
            ' No answers the prompt and carries on without saving, Cancel leaves the current
            ' project untouched, and Yes saves before the project is replaced.
            Dim r As DialogResult = MessageBox.Show("Salvare il progetto corrente?", "Salva", MessageBoxButtons.YesNoCancel)

            If r = Windows.Forms.DialogResult.Cancel Then Exit Sub

            If r = Windows.Forms.DialogResult.Yes Then modIO.salva()

        End If

        'init prog e clima
        prog = New clsProgInvolucro
        ' The new project has no file yet, so the next Salva asks for a name; the climate screen
        ' starts afresh, with no province chosen.
        modIO.sFile = ""
        Me.Text = "THERMOPHON"
        ' Setting the default instance to Nothing disposes it, and the next use of `frmClima`
        ' builds a fresh form.
        My.Forms.frmClima = Nothing

        'tree + pareti

        pulisciForm()

        caricaProg()

    End Sub

    Private Sub caricaProg()

        'carica prog
        'cancella nodi
        For i As Integer = trvProg.Nodes.Item(0).Nodes.Item("ndPareti").Nodes.Count - 1 To 0 Step -1
            trvProg.Nodes.Item(0).Nodes.Item("ndPareti").Nodes.RemoveAt(i)
        Next

        'carica nodi pareti
        Dim Index As Integer
        For Each par As clsParete In prog.pareti
            Index += 1
            aggiornaNodo(par, Index)
        Next

        ' The three save items are usable only while the project has at least one wall, and they
        ' are re-enabled or disabled each time the tree is rebuilding.
        If prog.pareti.Count > 0 Then

            mnuItemSalva.Enabled = True
            mnuItemSalvaNome.Enabled = True
            mnuItemSalvaArch.Enabled = True

        Else

            mnuItemSalva.Enabled = False
            mnuItemSalvaNome.Enabled = False
            mnuItemSalvaArch.Enabled = False

        End If

        trvProg.CollapseAll()

        'espande prog
        trvProg.Nodes.Item(0).Expand()
        trvProg.Nodes.Item(0).Nodes.Item("ndPareti").Expand()


    End Sub
    Private Sub ApriToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuItemApri.Click

        ' `modIO.apri` fills `prog`. The tree is rebuilt from it and the project form is shown
        ' afterwards.
        modIO.apri()

        pulisciForm()

        caricaProg()
        frmProg.Show()

    End Sub

    Private Sub GuidaMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GuidaMenuItem.Click

    End Sub

    Private Sub AboutMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutMenuItem.Click


    End Sub

    Private Sub mnuItemNuovoOpa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        pulisciForm()
        frmParete.Show()
        frmParete.Text = "Nuovo elemento"


    End Sub

    Private Sub mnuItemSalvaOpa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub mnuItemApriOpa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        pulisciForm()
        frmParete.Show()
        frmApriPar.ShowDialog()


    End Sub

    Private Sub ImportaMaterialiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub ImportaStruttureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub ImportaDaDatabaseEsterniToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportaDaDatabaseEsterniToolStripMenuItem.Click

    End Sub

    Private Sub ImpostaPercorsoDatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpostaPercorsoDatabaseToolStripMenuItem.Click

    End Sub

    Private Sub trvProg_NodeMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles trvProg.NodeMouseClick

        pulisciForm()

        ' When the Tag is unset it is Nothing, which converts to 0, so such a node is handled as a
        ' project node.
        Dim IDpar As Integer = e.Node.Tag
        Dim i As Integer, nSalvati As Integer
        If IDpar = 0 Then

            'nodi progetto
            Select Case e.Node.Name
                Case "ndProg"
                    frmProg.Show()

                Case "ndClimaEst"
                    frmClima.Show()

                Case "ndClimaInt"
                    ' External climate data must be chosen first. The selection is moved back to
                    ' the first project child node so the user lands there.
                    If prog.clima.sigla = "" Then
                        MessageBox.Show("Selezionare i dati climatici esterni")
                        trvProg.SelectedNode = trvProg.Nodes(0).Nodes(0)
                        Exit Sub
                    Else
                        frmClimaInt.Show()
                    End If

                Case "ndPareti"
                    If prog.clima.sigla = "" Then
                        MessageBox.Show("Selezionare i dati climatici")
                        trvProg.SelectedNode = trvProg.Nodes(0).Nodes(0)
                        Exit Sub
                    ElseIf prog.condInt.IndMese100 = 0 Then
                        MessageBox.Show("Selezionare i dati climatici interni")
                        trvProg.SelectedNode = trvProg.Nodes(0).Nodes(1)
                        Exit Sub
                    Else

                        frmPareti.Show()
                    End If

                Case "ndSalva"
                    'salva tutto
                    For i = 1 To prog.pareti.Count
                        ' Walls are numbered from 1 to Count, which matches the node Tags set in
                        ' `aggiornaNodo`.
                        modIO.salvaParArch(i, 1)
                    Next
                    MessageBox.Show("Salvataggio effettuato")

                    frmPareti.Show()

                Case "ndRel"
                    frmSelRel.IDpar = 0
                    frmSelRel.ShowDialog()

            End Select

        Else

            Select Case e.Node.Text

                Case "Verifica trasmittanze"
                    ' `IDpar` is set before `Show`, so the form knows which wall to display when
                    ' it opens.
                    frmUlim.IDpar = IDpar
                    frmUlim.Show()

                Case "Rischio muffa"
                    frmFattTemp.IDpar = IDpar
                    frmFattTemp.Show()

                Case "Condensa interstiziale"
                    frmPress.IDpar = IDpar
                    frmPress.Show()

                Case "Tempo di asciugatura"
                    frmAsciug.IDpar = IDpar
                    frmAsciug.Show()

                Case "Verifiche estive"
                    frmTempest.IDpar = IDpar
                    frmTempest.Show()

                Case "Salva in archivio"
                    nSalvati = modIO.salvaParArch(IDpar, 0)
                    If nSalvati > 0 Then
                        MessageBox.Show("Salvataggio effettuato")
                    End If

                    frmParete.Show()

                Case "Relazione"
                    frmSelRel.IDpar = IDpar
                    frmSelRel.ShowDialog()

                ' The wall's own node has the wall description as its text, so it falls through to
                ' here and opens the wall editor.
                Case Else
                    frmParete.IDpar = IDpar
                    frmParete.Show()

            End Select

        End If
    End Sub

    Private Sub mnuItemSalvaNome_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuItemSalvaNome.Click
        Dim SaveFileDialog As New SaveFileDialog()
        SaveFileDialog.Filter = "File Norveza (*.ci)|*.ci"

        SaveFileDialog.ShowDialog(Me)
        ' If the dialog is cancelled, `FileName` is empty, so `sFile` is cleared and nothing is
        ' saved.
        modIO.sFile = SaveFileDialog.FileName
        If modIO.sFile = "" Then Exit Sub
        modIO.salva()
    End Sub

    Private Sub mnuItemSalvaArch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuItemSalvaArch.Click
        If prog.pareti.Count = 0 Then Exit Sub
        Dim i As Integer
        i = modIO.salvaArch()
        ' `salvaArch` returns a count of saved items, and the message appears only when at least
        ' one was stored.
        If i > 0 Then
            MessageBox.Show("Salvataggio effettuato")
        End If
    End Sub

    Private Sub mnuItemEsci_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuItemEsci.Click
        Me.Close()
    End Sub


    Private Sub trvProg_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvProg.AfterSelect
    End Sub

    Private Sub frmMainThermophon_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If prog.pareti.Count > 0 Then

            Dim r As MsgBoxResult = MsgBox("Salvare il progetto corrente?", MsgBoxStyle.YesNoCancel, "Chiusura in corso")

            If r = MsgBoxResult.Cancel Then
                ' Cancelling the close here stops `FormClosed` from running, so the database
                ' connections stay open along with the form.
                e.Cancel = True
                Exit Sub
            End If

            If r = MsgBoxResult.Yes Then modIO.salva()

        End If

    End Sub

End Class
