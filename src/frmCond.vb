' Shows a twelve-row monthly grid and charts for one wall of the current project. The wall is
' chosen by IDpar, which is 1-based and is read each time the form activates or becomes visible. A
' clsGlaser is then built from that wall and calcCond runs before the grid is written and the
' pictures are drawn.
Option Explicit On
Imports it.anit.base
Imports it.anit.base.anitUtil
Public Class frmCond

    Dim VAP               As clsGlaser
    Public IDpar              As Integer

    Private Sub cmdIndietro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdIndietro.Click
        Me.Hide()
        frmPress.Show()
    End Sub

    Public Sub New()


        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent()
        Dim m, k As Integer
        colForm(Me)
        Me.MdiParent = frmMainThermophon
        Me.Size = frmMainThermophon.misuraInt
        With Me.grdCond
            .Columns.Add("Mesi", "")
            .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(0).Frozen = True
            .Columns(0).ReadOnly = True
            .Columns(0).Width = 60
            .Columns(0).Visible = False
            .Rows.Add(12)
            For k = 0 To 11
                ' Rows 0–2 get months 10–12 and rows 3–11 get months 1–9. For example, k=3 gives
                ' m=1.
                m = IIf(k < 3, k + 10, k - 2)
                .Rows(k).HeaderCell.Value = mese(m)
            Next
        End With

    End Sub


    Private Sub cmdLimiti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLimiti.Click
        frmInfoVAP.ShowDialog(Me)
    End Sub

    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub frmCond_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated, Me.VisibleChanged
        ' VisibleChanged also fires on Hide, so this exit stops recalculation while the form is
        ' hidden.
        If Not Visible Then Exit Sub
        Dim VAP As clsGlaser
        ' IDpar 1 selects pareti(0).
        VAP = New clsGlaser(prog.pareti(IDpar - 1))
        VAP.calcCond()
        scriviCond(grdCond, VAP, False)
        graficoCond(Me.picCond, VAP, "", 0, 0)
        graficoCI(Me.picInterf, VAP.parete, 10, 10, 10, 20, "", 0, 0, 1)
        grafInterf(Me.picInterf, VAP, 10, 10, 10, 20)

    End Sub
End Class
