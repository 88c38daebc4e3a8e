''' <summary>
''' Form helpers: month rows of a grid and the colour scheme of a form.
''' </summary>
Public Module anitForm
    ''' <summary>
    ''' Fills grd with the month rows: the grid is emptied and given x + 12 rows, and rows x to x + 11
    ''' carry the month names (January first) in their headers.
    ''' </summary>
    Public Sub mesiGrd(ByVal grd As DataGridView, ByVal x As Integer)
        grd.Rows.Clear()
        grd.Rows.Add(x + 12)
        For m As Integer = 1 To 12
            grd.Rows(x + m - 1).HeaderCell.Value = anitUtil.mese(m)
        Next
    End Sub

    ''' <summary>
    ''' Applies the colour scheme to frm: background colour and text colour, img tiled as the
    ''' background, and the background of every grid on it.
    ''' </summary>
    Public Sub colForm(ByVal frm As Form, ByVal img As Bitmap, ByVal col As clsSistCol)
        frm.BackColor = col.colSfondo
        frm.ForeColor = col.colTesti
        frm.BackgroundImage = img
        frm.BackgroundImageLayout = ImageLayout.Tile
        colGriglie(frm, col)
    End Sub

    Private Sub colGriglie(ByVal ctl As Control, ByVal col As clsSistCol)
        For Each c As Control In ctl.Controls
            If TypeOf c Is DataGridView Then CType(c, DataGridView).BackgroundColor = col.colSfondo
            colGriglie(c, col)
        Next
    End Sub
End Module
