' Shows the clsParete items in prog.pareti in a grid and lets the user add, load, open, duplicate,
' delete and save them, keeping the project tree in frmMainThermophon in step. Each change to
' prog.pareti is followed by aggiorna, which rebuilds every grid row from the list, and by a
' matching change to the tree's structure node, whose child nodes carry their 1-based position as
' Tag. The grid's row header holds that same 1-based position. The click handler reads it back
' into IDpar and indexes the list with IDpar - 1.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports it.anit.base

Public Class frmPareti

    ''' <summary>
    ''' 1-based position of the structure last added or clicked; the list index is IDpar - 1.
    ''' </summary>
    Dim IDpar As Integer

    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = frmMainThermophon
        Me.Size = frmMainThermophon.misuraInt()
        colForm(Me)

    End Sub

    Private Sub btnAgg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgg.Click
        ' The dialog is modal, so orient, bSupE and bSupI are read from frmPosiz only after it has
        ' closed.
        frmPosiz.ShowDialog()
        Dim pc As New clsParete(prog.clima)
        pc.descr = "Nuova stratigrafia"
        pc.orient = frmPosiz.orient
        pc.bSupE = frmPosiz.bSupE
        pc.bSupI = frmPosiz.bSupI
        prog.pareti.Add(pc)
        ' Count after Add equals the new item's 1-based position.
        IDpar = prog.pareti.Count
        Dim ndTemp As TreeNode = frmMainThermophon.trvProg.Nodes(0).Nodes(2)
        ' A node is added only when the tree has fewer children than the list, so an existing node
        ' is not duplicated; its Tag is its 1-based position, e.g. the third child gets Tag 3.
        If ndTemp.Nodes.Count < prog.pareti.Count Then
            ndTemp.Nodes.Add("Nuova stratigrafia")
            ndTemp.Nodes(ndTemp.Nodes.Count - 1).Tag = ndTemp.Nodes.Count
        End If
        ndTemp = Nothing
        Call aggiorna()
    End Sub

    Private Sub frmPareti_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.VisibleChanged
        ' VisibleChanged also fires when the form is hidden; the refresh runs only when it becomes
        ' visible.
        If Not Visible Then Exit Sub
        Call aggiorna()
    End Sub

    Private Sub aggiorna()
        Dim txt As String

        With grdPareti.Rows
            .Clear()
            ' With no structures the three save menu items are disabled; any structure re-enables
            ' them.
            If prog.pareti.Count = 0 Then
                frmMainThermophon.mnuItemSalva.Enabled = False
                frmMainThermophon.mnuItemSalvaNome.Enabled = False
                frmMainThermophon.mnuItemSalvaArch.Enabled = False
            Else
                frmMainThermophon.mnuItemSalva.Enabled = True
                frmMainThermophon.mnuItemSalvaNome.Enabled = True
                frmMainThermophon.mnuItemSalvaArch.Enabled = True
                ' Rows are cleared and re-added as a batch, so row i always mirrors prog.pareti(i)
                ' and its header shows i + 1.
                .Add(prog.pareti.Count)
                Dim pc As clsParete
                For i As Integer = 0 To prog.pareti.Count - 1
                    pc = prog.pareti(i)
                    .Item(i).HeaderCell.Value = (i + 1).ToString
                    ' The label is built in two steps: a noun from orient (and from bSupE when
                    ' horizontal), then a suffix from bSupE.
                    Select Case pc.orient
                        Case Orient.Orizz
                            If pc.bSupE = SupEsposta.EstCopertura Then
                                txt = "Copertura"
                            Else
                                txt = "Solaio"
                            End If
                        Case -2, -1
                            txt = "Solaio"
                        Case Else
                            txt = "Parete"
                    End Select
                    Select Case pc.bSupE
                        Case SupEsposta.IntSolaio, SupEsposta.IntParete
                            ' A positive orient takes the feminine ending, any other orient the
                            ' masculine one.
                            If pc.orient > 0 Then
                                txt += " interna"
                            Else
                                txt += " interno"
                            End If
                        Case SupEsposta.Controterra, SupEsposta.Interrato
                            txt += " controterra"
                        Case Else
                            ' An exposed item gets 'esterno' when orient is Orizz and 'esterna'
                            ' when orient is positive; any orient that is neither gets no suffix.
                            If pc.orient = Orient.Orizz Then
                                txt += " esterno"
                            ElseIf pc.orient > 0 Then
                                txt += " esterna"
                            End If
                    End Select
                    .Item(i).Cells(0).Value = txt
                    .Item(i).Cells(1).Value = pc.descr
                    .Item(i).Cells(2).Value = pc.U.ToString("0.000")
                    .Item(i).Cells(3).Value = pc.YieEst.ToString("0.000")
                    ' A set bCond shows Nverif in column 5, and bMuffaSup equal to 1 shows it in
                    ' column 4; any other value shows verif.
                    If pc.bCond Then
                        .Item(i).Cells(5).Value = My.Resources.Nverif
                    Else
                        .Item(i).Cells(5).Value = My.Resources.verif
                    End If
                    If pc.bMuffaSup = 1 Then
                        .Item(i).Cells(4).Value = My.Resources.Nverif
                    Else
                        .Item(i).Cells(4).Value = My.Resources.verif
                    End If
                    ' Columns 6 to 9 hold the action texts that grdPareti_CellClick dispatches on
                    ' by column index.
                    .Item(i).Cells(6).Value = "Analizza"
                    .Item(i).Cells(7).Value = "Duplica"
                    .Item(i).Cells(8).Value = "Elimina"
                    .Item(i).Cells(9).Value = "Salva"
                Next
            End If
        End With
    End Sub


    Private Sub grdPareti_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdPareti.CellClick
        ' A negative row index is the column header row, which maps to no structure.
        If e.RowIndex < 0 Then Exit Sub
        ' The header text set by aggiorna, e.g. '3', gives IDpar 3 and list index 2.
        IDpar = CInt(grdPareti.Rows(e.RowIndex).HeaderCell.Value.ToString)
        Select Case e.ColumnIndex
            Case 6
                ' Opening a structure selects its tree node, hides this list and assigns IDpar to
                ' frmParete before Show is called.
                frmMainThermophon.trvProg.SelectedNode = frmMainThermophon.trvProg.Nodes(0).Nodes("ndPareti").Nodes(IDpar - 1)
                Me.Hide()
                frmParete.IDpar = IDpar
                frmParete.Show()
            Case 7
                ' The duplicate is appended at the end, so aggiornaNodo receives its 1-based
                ' position, the new Count.
                Dim par As clsParete = prog.pareti(IDpar - 1).clone
                prog.pareti.Add(par)
                Call aggiorna()
                frmMainThermophon.aggiornaNodo(par, prog.pareti.Count)
            Case 8
                Dim bDlg As DialogResult
                bDlg = System.Windows.Forms.MessageBox.Show("Eliminare la struttura '" & prog.pareti(IDpar - 1).descr & "'?", "Elimina", System.Windows.Forms.MessageBoxButtons.YesNo)
                If bDlg = Windows.Forms.DialogResult.Yes Then
                    ' The list item is removed first so that aggiorna rebuilds the grid from the
                    ' shortened list; the tree node at the same index is removed afterwards.
                    prog.pareti.RemoveAt(IDpar - 1)
                    Call aggiorna()
                    With frmMainThermophon.trvProg.Nodes(0).Nodes("ndPareti")
                        .Nodes.RemoveAt(IDpar - 1)
                        ' Removing a node shifts the later ones down, so their Tags are renumbered
                        ' to stay equal to their 1-based position. When a node has children, its
                        ' children all get the same Tag.
                        For j As Integer = IDpar - 1 To prog.pareti.Count - 1
                            .Nodes(j).Tag = j + 1
                            If .Nodes(j).Nodes.Count > 0 Then
                                For k As Integer = 0 To .Nodes(j).Nodes.Count - 1
                                    .Nodes(j).Nodes(k).Tag = j + 1
                                Next
                            End If
                        Next
                    End With
                End If
            Case 9
                ' Only a result greater than 0 from salvaParArch is confirmed to the user;
                ' otherwise no message is shown.
                Dim i As Integer = salvaParArch(IDpar, 0)
                If i > 0 Then Call System.Windows.Forms.MessageBox.Show("Salvataggio effettuato")
        End Select
    End Sub

    Private Sub frmArch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles frmArch.Click

        frmApriPar.ShowDialog()
        Dim par As clsParete
        ' When frmApriPar.parete is Nothing, the project and tree are left unchanged; otherwise a
        ' clone is added like a new structure, with its descr as the node text.
        If Not frmApriPar.parete Is Nothing Then
            par = frmApriPar.parete.clone
            prog.pareti.Add(par)
            Dim ndTemp As TreeNode = frmMainThermophon.trvProg.Nodes(0).Nodes(2)
            If ndTemp.Nodes.Count < prog.pareti.Count Then
                ndTemp.Nodes.Add(par.descr)
                ndTemp.Nodes(ndTemp.Nodes.Count - 1).Tag = ndTemp.Nodes.Count
            End If
            ndTemp = Nothing
            Call aggiorna()
        End If
        ' The dialog is closed and disposed whichever branch ran.
        frmApriPar.Close()
        frmApriPar.Dispose()
    End Sub

    Private Sub frmPareti_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub grdPareti_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdPareti.CellContentClick

    End Sub
End Class
