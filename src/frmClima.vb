' Edits and shows the current project's climate data, which is held in prog.clima. The user picks
' a province, municipality, reference province for climate data, altitude, and the standard and
' degree-day options. The form then shows the seasonal values, monthly means, hourly design
' temperatures and irradiance, and the reference and limit transmittances. The constructor fills
' the province list and the fixed grid rows, and carica copies the stored values back into the
' controls each time the form is shown. Each user change writes to prog.clima and then redraws the
' views from it, partly through chained TextChanged handlers: lblGG sets lblZona, whose handler
' refills the transmittance grids.
Imports it.anit.base
Imports System.Data.SQLite
Public Class frmClima
#Region "Inizializza e carica"
    Public Sub New()

        ' La chiamata è richiesta da Progettazione Windows Form.
        InitializeComponent()

        Dim cmd As SQLiteCommand
        Dim dtr As SQLiteDataReader
        Dim intI As Integer

        colForm(Me)

        MdiParent = frmMainThermophon
        Size = frmMainThermophon.misuraInt
        '
        ' Elenco province
        '
        cmd = New SQLiteCommand("SELECT ID,sigla,prov FROM prov ORDER BY sigla", anitIO.conn)
        dtr = cmd.ExecuteReader

        If Not dtr.IsClosed Then
            While dtr.Read()
                ' Items read "XX - name"; the handlers find the province code by taking the first
                ' two characters of the item text.
                cboProv.Items.Add(dtr("sigla").ToString & " - " & dtr("prov").ToString)
            End While
        End If
        dtr.Close()
        ' Inizializza la griglia clima
        anitForm.mesiGrd(grdCli, 0)

        '
        ' Inizializza la griglia dei dati di insolazione di progetto
        '
        With grdIrr
            ' One row per hour, headed 1 to 24; scriviProgEst writes hour intI into row intI - 1.
            For intI = 1 To 24
                .Rows.Add()
                .Rows(intI - 1).HeaderCell.Value = intI.ToString
            Next
        End With
        ' Places the label at the left edge of the second column, after the row headers and the
        ' first column.
        lblIrrOra.Left = grdIrr.Left + grdIrr.RowHeadersWidth + grdIrr.Columns(0).Width
        '
        ' Trasmittanze termiche di riferimento
        '
        With grdUrif
            ' The row order Coperture, Pareti, Pavimenti matches the second index (0 to 2) of
            ' anitRif.Urif and anitRif.Ulim used in lblZona_TextChanged.
            .Rows.Add()
            .Rows(0).HeaderCell.Value = "Coperture"
            .Rows.Add()
            .Rows(1).HeaderCell.Value = "Pareti"
            .Rows.Add()
            .Rows(2).HeaderCell.Value = "Pavimenti"
        End With
        '
        ' Trasmittanze termiche limite
        '
        With grdUlim
            .Rows.Add()
            .Rows(0).HeaderCell.Value = "Coperture"
            .Rows.Add()
            .Rows(1).HeaderCell.Value = "Pareti"
            .Rows.Add()
            .Rows(2).HeaderCell.Value = "Pavimenti"
        End With
    End Sub

    Private Sub frmClima_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.VisibleChanged
        ' Reloads on every activation, so changes made on other forms show here (Mono raises only
        ' VisibleChanged when a hidden MDI child is shown again).
        If Visible Then carica()
    End Sub

    Private Sub carica()
        Dim alt As Double
        Dim prov As String
        Dim IDcom As Integer
        With prog.clima
            ' Standard index 0 selects the 94 option and leaves the degree-day radios alone; any
            ' other value selects the 16 option and then picks the degree-day method from indGG (1
            ' for the standard, otherwise DPR).
            If .indNorma = 0 Then
                rbtNorma94.Checked = True
            Else
                rbtNorma16.Checked = True
                If .indGG = 1 Then
                    rbtGGnorma.Checked = True
                Else
                    rbtGGdpr.Checked = True
                End If
            End If

            ' Altitude and the reference code are saved first because selecting a province
            ' rebuilds cboProv2 and writes txtAlt, and those handlers overwrite
            ' prog.clima.siglaRif and prog.clima.alt.
            alt = .alt
            ' Setting the province clears the municipality, so its ID is saved too.
            IDcom = .IDcomune
            ' Seleziona la provincia
            prov = .siglaRif
            For Each elemento As Object In cboProv.Items
                ' Matches on the two-letter code; if no item matches, the selection and the
                ' municipality list stay as they were.
                If elemento.ToString.Substring(0, 2) = .sigla Then
                    cboProv.SelectedItem = elemento
                    Exit For
                End If
            Next
            ' Municipalities are matched by database ID, not by name.
            For Each elemento As clsCboItem In cboComune.Items
                If elemento.indice = IDcom Then
                    cboComune.SelectedItem = elemento
                    Exit For
                End If
            Next
            ' Selezione della provincia di riferimento per dati climatici
            For Each elemento As Object In cboProv2.Items
                ' Restores the saved reference province over the default that
                ' cboProv_SelectedIndexChanged set at index 0.
                If elemento.ToString.Substring(0, 2) = prov Then
                    cboProv2.SelectedItem = elemento
                    Exit For
                End If
            Next
            ' Writing the saved altitude fires txtAlt_TextChanged, which stores it in prog.clima
            ' and refreshes the three data views.
            txtAlt.Text = alt.ToString
        End With
    End Sub

#End Region
#Region "Ricerca del comune"
    Private Sub cboProv_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProv.SelectedIndexChanged
        Dim itm As clsCboItem
        prog.clima.sigla = cboProv.SelectedItem.ToString.Substring(0, 2)
        scriviCoord()
        Dim cmd As New SQLiteCommand("", anitIO.conn)
        Dim dtr As SQLiteDataReader
        ' The municipality list is rebuilt for the new province, so any earlier municipality
        ' selection is lost.
        cboComune.Items.Clear()
        cmd.CommandText = "SELECT ID, sigla, comune FROM comuni WHERE sigla = @sigla ORDER BY comune"
        cmd.Parameters.AddWithValue("@sigla", prog.clima.sigla)
        dtr = cmd.ExecuteReader
        While dtr.Read
            itm = New clsCboItem
            itm.testo = dtr("comune").ToString
            itm.indice = CInt(dtr("ID"))
            cboComune.Items.Add(itm)
        End While
        dtr.Close()
        Dim strProv As String = ""
        Dim lstConf As New List(Of String)
        cboProv2.Items.Clear()
        cboProv2.Text = ""
        ' The selected province itself is always the first reference choice; the provinces listed
        ' in confProv follow it.
        cboProv2.Items.Add(cboProv.SelectedItem.ToString)
        ' Reuses the @sigla parameter still attached to cmd from the municipality query.
        cmd.CommandText = "SELECT * FROM confProv WHERE sigla = @sigla ORDER BY siglaConf"
        dtr = cmd.ExecuteReader
        While dtr.Read
            ' Builds one placeholder per row, e.g. two rows give "@p0,@p1,", and the trailing
            ' comma is cut below to give "@p0,@p1".
            strProv += "@p" & lstConf.Count & ","
            lstConf.Add(dtr("siglaConf").ToString)
        End While
        dtr.Close()
        strProv = strProv.Substring(0, strProv.Length - 1)
        ' Drops @sigla so that only the @pN placeholders bound to the IN list remain.
        cmd.Parameters.Clear()
        For intP As Integer = 0 To lstConf.Count - 1
            cmd.Parameters.AddWithValue("@p" & intP, lstConf(intP))
        Next
        cmd.CommandText = "SELECT sigla, prov FROM prov WHERE sigla IN ( " & strProv & " ) ORDER BY sigla"
        dtr = cmd.ExecuteReader
        While dtr.Read
            cboProv2.Items.Add(dtr("sigla").ToString & " - " & dtr("prov").ToString)
        End While
        dtr.Close()
        ' Trasmittanze termiche riferimento e limite in funzione della regione
        cboProv2.SelectedIndex = 0

        ' Restores the default columns and headers before the regional overrides, because a
        ' previous province may have changed them.
        grdUrif.Columns(0).Visible = True
        grdUlim.Columns(0).Visible = True

        grdUrif.Columns(1).HeaderCell.Value = "Dal 1°gennaio 2019/2021"
        grdUlim.Columns(1).HeaderCell.Value = "Dal 1°gennaio 2019"

        ' LOMBARDIA hides column 0 and relabels both grids for 2016; EMILIA keeps column 0 and
        ' relabels for 2017.
        If prog.clima.regione = "LOMBARDIA" Then
            grdUrif.Columns(0).Visible = False
            grdUlim.Columns(0).Visible = False
            grdUrif.Columns(1).HeaderCell.Value = "Dal 1°gennaio 2016"
            grdUlim.Columns(1).HeaderCell.Value = "Dal 1°gennaio 2016"
        ElseIf prog.clima.regione = "EMILIA" Then
            grdUrif.Columns(1).HeaderCell.Value = "Dal 1°gennaio 2017"
            grdUlim.Columns(1).HeaderCell.Value = "Dal 1°gennaio 2017"
        End If
        ' Called directly so the grids follow the new region even when the zone text, and so its
        ' TextChanged event, does not change.
        lblZona_TextChanged(sender, e)
    End Sub

    Private Sub cboProv2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProv2.SelectedIndexChanged
        prog.clima.siglaRif = cboProv2.SelectedItem.ToString.Substring(0, 2)
        scriviDatiStag()
        scriviMedieMese()
        scriviProgEst()
    End Sub
    Public Sub cboComune_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboComune.SelectedIndexChanged
        prog.clima.IDcomune = CType(cboComune.SelectedItem, clsCboItem).indice
        scriviCoord()
    End Sub
    Private Sub txtAlt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAlt.KeyPress
        ' Letters and punctuation (including '.', ',' and '-') are discarded with a beep; digits
        ' and other characters pass.
        If (Char.IsLetter(e.KeyChar)) Or (Char.IsPunctuation(e.KeyChar)) Then
            e.KeyChar = ""
            Beep()
        End If
    End Sub

    Private Sub txtAlt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAlt.TextChanged
        ' Val reads only the leading numeric part, so "12a" gives 12 and empty text gives 0.
        prog.clima.alt = Val(anitUtil.VirgPunto(txtAlt.Text))
        scriviDatiStag()
        scriviMedieMese()
        scriviProgEst()
    End Sub
    Private Sub lblGG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGG.TextChanged
        ' Changing the zone text fires lblZona_TextChanged, which refills the transmittance grids.
        lblZona.Text = prog.clima.zc
    End Sub


    Private Sub lblZona_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblZona.TextChanged
        ' Grid column 0 takes index 0 of each array and column 1 takes index 1, shown with two
        ' decimals.
        anitRif.defUrif(prog.clima.zc)
        anitRif.defUlim(prog.clima.zc, prog.clima.regione)
        Dim intI As Integer
        With grdUrif
            For intI = 0 To 2
                .Rows(intI).Cells(0).Value = anitRif.Urif(0, intI).ToString("0.00")
            Next
        End With

        With grdUlim
            For intI = 0 To 2
                .Rows(intI).Cells(0).Value = anitRif.Ulim(0, intI).ToString("0.00")
            Next
        End With
        anitRif.defUrif(prog.clima.zc)

        With grdUrif
            For intI = 0 To 2
                .Rows(intI).Cells(1).Value = anitRif.Urif(1, intI).ToString("0.00")
            Next
        End With

        With grdUlim
            For intI = 0 To 2
                .Rows(intI).Cells(1).Value = anitRif.Ulim(1, intI).ToString("0.00")
            Next
        End With

        lblDrisc.Text = prog.clima.dRisc.ToString
    End Sub

    Private Sub lblZona_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblZona.Click
    End Sub
#End Region
#Region "Mostra i dati"
    Private Sub lblLatPr_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLatPr.TextChanged
        ' A latitude change redraws the hourly table from prog.clima.
        scriviProgEst()
    End Sub
    Private Sub lblLatGr_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLatGr.TextChanged
        scriviProgEst()
    End Sub
    Private Sub scriviCoord()
        With prog.clima
            ' Writing the latitude labels and txtAlt fires their TextChanged handlers, so the
            ' hourly table and the data views are redrawn.
            lblProv.Text = UCase(.prov)
            lblLatGr.Text = .latGr.ToString()
            lblLatPr.Text = .latMin.ToString
            lblLongGr.Text = .longGr.ToString
            lblLongPr.Text = .longMin.ToString
            txtAlt.Text = .alt.ToString
        End With
    End Sub
    Private Sub scriviDatiStag()
        With prog.clima
            lblGG.Text = .GG.ToString("0")
            lblTprog.Text = .Tprog.ToString("0.0")
            lblIms.Text = .Ims.ToString("0.0")
            ' An Ims above 290 is shown black on yellow; otherwise the application's detail
            ' colours are used.
            If .Ims > 290 Then
                lblIms.BackColor = Color.Yellow
                lblIms.ForeColor = Color.Black
            Else
                lblIms.BackColor = applCol.colDett
                lblIms.ForeColor = applCol.colDettTesti
            End If
            lblTme.Text = .Tme.ToString("0.0")
            lblTmeR.Text = .TmeRisc.ToString("0.0")
        End With
    End Sub

    Private Sub scriviMedieMese()
        Dim intI As Integer
        With grdCli
            For intI = 1 To 12
                ' Months are 1-based in prog.clima and 0-based in the grid; relative humidity is a
                ' fraction shown as a percentage, e.g. 0.65 shows as "65".
                .Rows(intI - 1).Cells(0).Value = prog.clima.Te(intI).ToString("0.0")
                .Rows(intI - 1).Cells(1).Value = prog.clima.press(intI).ToString("0")
                .Rows(intI - 1).Cells(2).Value = (prog.clima.Urel(intI) * 100).ToString("0")
                .Rows(intI - 1).Cells(3).Value = prog.clima.irr(intI, 0).ToString("0.0")
                .Rows(intI - 1).Cells(4).Value = prog.clima.vVent(intI).ToString("0.0")
            Next
        End With
    End Sub
    Private Sub scriviProgEst()
        Dim intI As Integer, intJ As Integer, intK As Integer
        With grdIrr
            For intI = 1 To 24
                .Rows(intI - 1).Cells(0).Value = prog.clima.tempOraEst(intI).ToString("0.0")
            Next
            ' Only hours 5 to 19 get irradiance, e.g. hour 5 goes to row 4; the nine values go to
            ' cells 1 to 9, while cell 0 holds the temperature.
            For intJ = 5 To 19
                For intK = 0 To 8
                    .Rows(intJ - 1).Cells(intK + 1).Value = prog.clima.irrOra(intJ, intK).ToString("0.0")
                Next
            Next
        End With
    End Sub
#End Region

    Private Sub rbtNorma_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtNorma16.CheckedChanged, rbtNorma94.CheckedChanged
        Dim rdb As RadioButton = CType(sender, RadioButton)
        ' Both radios share this handler, and unchecking one also fires it, so only the newly
        ' checked button acts; its Tag holds the standard index.
        If rdb.Checked Then
            prog.clima.indNorma = CByte(rdb.Tag)
            scriviDatiStag()
            scriviMedieMese()
            scriviProgEst()
            ' With standard 1 the degree-day choice is shown; otherwise it is hidden and forced to
            ' DPR, which fires rbtGG_CheckedChanged.
            If prog.clima.indNorma = 1 Then
                grpGG.Visible = True
            Else
                grpGG.Visible = False
                rbtGGdpr.Checked = True
            End If
        End If
    End Sub

    Private Sub frmClima_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        ' frmClimaInt is closed and disposed when this form loses focus and the active MDI child
        ' is something other than frmClimaInt.
        If frmClimaInt IsNot Nothing AndAlso frmMainThermophon.ActiveMdiChild IsNot frmClimaInt Then
            frmClimaInt.Close()
            frmClimaInt.Dispose()
        End If
    End Sub

    Private Sub frmClima_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub rbtGG_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtGGdpr.CheckedChanged, rbtGGnorma.CheckedChanged
        Dim rdb As RadioButton = CType(sender, RadioButton)
        If rdb.Checked Then
            ' The Tag gives the degree-day method; updating lblGG starts the chain that sets the
            ' zone and the transmittances.
            prog.clima.indGG = CByte(rdb.Tag)
            lblGG.Text = prog.clima.GG.ToString("0")
        End If
    End Sub
End Class
