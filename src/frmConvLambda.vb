' Dialog that edits a shared clsConvLambda object: each text box is parsed and written into the
' object, and the label lblLambdaP is refreshed from the object's lambdaP. When the form becomes
' visible or is activated, carica copies the object's values back into the controls. disegnaW
' draws a grid and a curve from the object into an off-screen bitmap, which then becomes picW's
' image. OK or Cancel ends the modal dialog, and the caller reads the result from convLambda.
Imports it.anit
Imports it.anit.base.anitUtil
Public Class frmConvLambda
    ''' <summary>
    ''' Public so a caller can fill it in before ShowDialog, and carica loads those values when the
    ''' form appears.
    ''' </summary>
    Public convLambda As New base.clsConvLambda
    Public Sub New()
        InitializeComponent()
        modGraf.colForm(Me)
    End Sub

    Private Sub btnAnn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnn.Click
        ' Cancel leaves lambdaD at 0 so the caller gets no result. Ending ShowDialog does not
        ' dispose the form, so convLambda survives for the next showing.
        convLambda.lambdaD = 0
        DialogResult = DialogResult.Cancel
    End Sub

    Private Sub txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLambdaD.KeyPress, txtTprog.KeyPress, txtFt.KeyPress
        ' The character returned by Reali replaces the typed key, so the box accepts whatever
        ' Reali lets through.
        e.KeyChar = Reali(e.KeyChar)
    End Sub

    Private Sub txtLambdaD_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLambdaD.TextChanged
        ' Val reads digits up to the first character it cannot parse and gives 0 for empty text,
        ' so a half-typed value is stored as its leading number.
        convLambda.lambdaD = Val(VirgPunto(txtLambdaD.Text))
        lblLambdaP.Text = convLambda.lambdaP.ToString("0.0000")
    End Sub

    Private Sub txtFt_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFt.KeyUp
        convLambda.fT = Val(VirgPunto(txtFt.Text))
        lblLambdaP.Text = convLambda.lambdaP.ToString("0.0000")
    End Sub

    Private Sub cboMat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMat.SelectedIndexChanged
        Dim s As String
        ' The combo index starts at 0 and tipo starts at 1: the first item is tipo 1.
        convLambda.tipo = cboMat.SelectedIndex + 1

        With convLambda
            txtFt.Text = .fT.ToString()
            lblW50.Text = .w50.ToString("0.000")
            lblW80.Text = .w80.ToString("0.000")
            txtW100.Text = .w100.ToString()
            txtUrRif.Text = (.urRif * 100).ToString()
            txtWrif.Text = .wRif.ToString()
            If .tipoUmid = 2 Then
                s = "m³/m³"
            Else
                s = "kg/kg"
            End If
            lblUmis100.Text = s
            lblUmis50.Text = s
            lblUmis80.Text = s
            lblUmisRif.Text = s
            txtFw.Text = .fw.ToString()

        End With
        ' The TextChanged handlers set by the lines above only store values and do not redraw, so
        ' the chart is redrawn here after every box has been refreshed.
        disegnaW()
        lblLambdaP.Text = convLambda.lambdaP.ToString("0.0000")
    End Sub

    Private Sub disegnaW()
        Dim cPen As New Pen(Color.Black, 0.3)
        Dim cBrush As Brush = New SolidBrush(Me.BackColor)
        Dim fEtich As Single = 7.5
        Dim dist As Integer = 30
        ' The plot area is inset by dist (30 px) on every side. h and v are its width and height
        ' in pixels.
        Dim h As Integer = picW.ClientSize.Width - 2 * dist
        Dim v As Integer = picW.ClientSize.Height - 2 * dist
        Dim fontEtich As New Font("MS Sans Serif", fEtich, FontStyle.Regular)
        ' Working on a clone means changing Alignment does not alter the shared GenericDefault
        ' instance.
        Dim Format1 As StringFormat = StringFormat.GenericDefault.Clone()
        Dim bitmap As New Bitmap(picW.ClientSize.Width, picW.ClientSize.Height)
        Dim objGraphics As Graphics = Graphics.FromImage(bitmap)
        Format1.Alignment = StringAlignment.Near

        'Coordinate di partenza assumiamo verso basso a destra
        objGraphics.FillRectangle(cBrush, 0, 0, picW.ClientSize.Width, picW.ClientSize.Height)
        objGraphics.FillRectangle(Brushes.White, dist, dist, h, v)
        cPen.Color = Color.Blue
        'disegno linee guida da 20 in 20
        Dim xas As Single = h / 5
        Dim yas As Single = v / 5
        For i = 1 To 4
            objGraphics.DrawLine(cPen, dist + xas * i, dist, dist + xas * i, dist + v)
            objGraphics.DrawLine(cPen, dist, dist + yas * i, dist + h, dist + yas * i)
            'Etichette in percentuale
            objGraphics.DrawString((i * 20).ToString & "%", fontEtich, Brushes.Black, dist / 2 + xas * i, dist + v, Format1)
            'Etichette in assolute
            objGraphics.DrawString((i * convLambda.w100 / 5).ToString("0.000"), fontEtich, Brushes.Black, 0, dist / 2 + v - yas * i, Format1)
        Next i
        ' The curve scaling below divides by w100, so with w100 = 0 only the grid is drawn. This
        ' bitmap is then disposed without being assigned to picW.
        If convLambda.w100 = 0 Then
            objGraphics.Dispose()
            cPen.Dispose()
            fontEtich.Dispose()
            bitmap.Dispose()
            cBrush.Dispose()
            Exit Sub
        End If
        'Codice per il disegno del grafico
        cPen.Dispose()
        cPen = New Pen(Color.Black, 3)

        ' The curve starts at the bottom-left corner, so it begins at zero on both axes.
        Dim x1 As Single = dist
        Dim y1 As Single = dist + v
        Dim num_int As Integer = 20

        Dim con As Double = 0 'percentuale dell'avanzare sulla curva 

        Dim x2, y2 As Single
        Dim d As Double = convLambda.b
        For i = 1 To num_int
            x2 = x1 + h / num_int
            con = con + 1 / num_int

            ' con steps from 0.05 to 1.0 across 20 segments, and the y position is scaled so that
            ' a value equal to w100 reaches the top. Example: v = 200 and w100 = 0.25 with w =
            ' 0.125 gives y = dist + 100, the middle height.
            y2 = dist + v - convLambda.w(con, d) * v / convLambda.w100
            objGraphics.DrawLine(cPen, x1, y1, x2, y2)
            x1 = x2
            y1 = y2
        Next
        cPen.Width = 1
        cPen.Color = Color.Black
        objGraphics.DrawRectangle(cPen, dist, dist, h, v)
        objGraphics.Flush()
        ' The previous image is disposed before it is replaced. The clone is what picW shows, so
        ' the local bitmap can be disposed just below.
        If picW.Image IsNot Nothing Then picW.Image.Dispose()
        picW.Image = bitmap.Clone()
        objGraphics.Dispose()
        cPen.Dispose()
        fontEtich.Dispose()
        bitmap.Dispose()
        cBrush.Dispose()
    End Sub

    Private Sub txtTprog_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTprog.TextChanged
        convLambda.Tprog = Val(VirgPunto(txtTprog.Text))
        lblLambdaP.Text = convLambda.lambdaP.ToString("0.0000")
    End Sub

    Private Sub btnIns_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIns.Click
        DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Activated fires each time the form regains focus, so carica also reloads every box from
    ''' convLambda at each activation. Hidden states are skipped.
    ''' </summary>
    Private Sub frmConvLambda_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.VisibleChanged
        If Not Visible Then Exit Sub
        carica()
    End Sub

    Private Sub carica()
        With convLambda
            txtLambdaD.Text = .lambdaD.ToString
            ' These values are copied before SelectedIndex is set, because changing the index
            ' raises cboMat_SelectedIndexChanged, which sets tipo and rewrites the boxes from the
            ' object. Writing the copies afterwards puts the saved values back into the boxes.
            Dim ft As Double = .fT
            Dim fw As Double = .fw
            Dim w100 As Double = .w100
            Dim wRif As Double = .wRif
            Dim urRif As Double = .urRif
            Dim ur As Double = .urProg

            ' A tipo of 0 gives index -1, which leaves the combo with no selection.
            cboMat.SelectedIndex = .tipo - 1
            txtTprog.Text = .Tprog.ToString
            txtFt.Text = ft.ToString
            txtFw.Text = fw.ToString
            ' Humidity is stored as a fraction and shown as a percentage, so 0.65 appears as 65.
            txtUrRif.Text = (urRif * 100).ToString
            txtW100.Text = w100.ToString
            txtWrif.Text = wRif.ToString
            txtUrProg.Text = (ur * 100).ToString

        End With
    End Sub

    Private Sub frmConvLambda_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub txtW_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtW100.KeyPress, txtUrRif.KeyPress, txtWrif.KeyPress, txtFw.KeyPress, txtUrProg.KeyPress
        e.KeyChar = Reali(e.KeyChar)
    End Sub

    Private Sub txtW100_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtW100.KeyUp
        ' KeyUp stores the value and redraws. The matching TextChanged handler only stores it, so
        ' text set by code does not trigger a redraw.
        convLambda.w100 = Val(VirgPunto(txtW100.Text))
        disegnaW()
    End Sub

    Private Sub txtW100_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtW100.TextChanged
        convLambda.w100 = Val(VirgPunto(txtW100.Text))
    End Sub

    Private Sub txtUrRif_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUrRif.KeyUp
        convLambda.urRif = Val(VirgPunto(txtUrRif.Text)) / 100
        disegnaW()
    End Sub

    Private Sub txtUrRif_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUrRif.TextChanged
        convLambda.urRif = Val(VirgPunto(txtUrRif.Text)) / 100
    End Sub

    Private Sub txtWrif_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtWrif.KeyUp
        convLambda.wRif = Val(VirgPunto(txtWrif.Text))
        disegnaW()
    End Sub

    Private Sub txtFw_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFw.KeyUp
        convLambda.fw = Val(VirgPunto(txtFw.Text))
        lblLambdaP.Text = convLambda.lambdaP.ToString("0.0000")
    End Sub

    Private Sub txtUrProg_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUrProg.TextChanged
        ' Setting Text to "100" raises this handler again. The inner call stores 1.0, and the
        ' outer call then reads "100" again and stores the same value. For example, 120 becomes
        ' 100 and urProg becomes 1.0.
        If Val(VirgPunto(txtUrProg.Text)) > 100 Then
            txtUrProg.Text = "100"
        End If
        convLambda.urProg = Val(VirgPunto(txtUrProg.Text)) / 100

        lblLambdaP.Text = convLambda.lambdaP.ToString("0.0000")
    End Sub

    Private Sub txtWrif_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWrif.TextChanged
        convLambda.wRif = Val(VirgPunto(txtWrif.Text))
    End Sub

    Private Sub txtFw_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFw.TextChanged
        convLambda.fw = Val(VirgPunto(txtFw.Text))
    End Sub

End Class
