' Draws chart bitmaps with System.Drawing for wall and vapour data: a two-panel profile of
' temperature, pressures and relative humidity across the layers, a layered cross-section of the
' wall, marker lines over that cross-section, monthly curves for interfaces flagged bCond, and
' 24-hour temperature curves. Each chart routine sizes a Bitmap from the PictureBox client area,
' or from the explicit width and height when pic is Nothing. It paints the bitmap, assigns it to
' the PictureBox if there is one, and saves it as JPEG when a file name is given. grafBagnato and
' grafInterf make no new image; they draw onto pic.Image, so a cross-section must already be
' there, and their x positions match graficoCI's left-to-right layout only with the same margins.
' The module-level colours and applCol are shared by all routines, and the background is white
' instead of applCol.colSfondo when no PictureBox is given.
Imports System.Drawing.Drawing2D
Imports it.anit.base, Thermophon.modPan

Module modGraf

   Public colGrigioTorvolix As Color = Color.FromArgb(198, 199, 201)
   Public colGrigioBribevel As Color = Color.FromArgb(210, 211, 213)  'colore del bribevel
   Public colRosso As Color = Color.FromArgb(227, 0, 27)
   Public colVerde As Color = Color.FromArgb(75, 135, 41)
   ''' <summary>
   ''' Colour scheme shared by the module: its colSfondo fills chart backgrounds, and colForm passes
   ''' it to anitForm.colForm.
   ''' </summary>
   Public applCol As New clsSistCol(Color.White, Color.Black, colVerde, Color.White, Color.DarkGray, Color.White)
   Private psswd As String = "PASSWORD_PLACEHOLDER"
   ''' <summary>
   ''' Index selects which entry of each interface's Temp, Press and PressS series is plotted. When
   ''' Index is 0 or less, only the grids, layer boundaries, axis labels and titles are drawn. The
   ''' left panel holds temperature; the right panel holds pressures and humidity, with the humidity
   ''' scale labelled at leftGrid3.
   ''' </summary>
   Public Sub grafGlaser(ByRef Index As Integer, ByRef pic As PictureBox, ByRef vap As clsGlaser, Optional ByVal sFile As String = "", Optional ByVal largh As Integer = 0, Optional ByVal alt As Integer = 0)

      Dim L, H As Integer
      Dim bf As Brush
      Dim img As Bitmap
      Dim gr As Graphics

      ' With pic Nothing, largh and alt must be positive, because a Bitmap cannot be created with
      ' a zero width or height.
      If pic Is Nothing Then
         L = largh
         H = alt
      Else
         L = pic.ClientSize.Width
         H = pic.ClientSize.Height
      End If
      img = New Bitmap(L, H)
      gr = Graphics.FromImage(img)


      If pic Is Nothing Then
         bf = New SolidBrush(Color.White)   'colori nominali
      Else
         bf = New SolidBrush(applCol.colSfondo)
      End If
      Dim penna = New Pen(Color.Black, 0.3)
      Dim sizeFont As Single = 7.5
      Dim strFormat As StringFormat
      strFormat = StringFormat.GenericDefault.Clone()
      Dim fnt As New Font("MS Sans Serif", sizeFont, FontStyle.Regular)

      gr.FillRectangle(bf, 0, 0, L, H)

      ' Layout in pixels: both grids are 200 by 165; leftGrid2 = 15 + 30 + 200 = 245 and leftGrid3
      ' = 245 + 60 + 200 = 505, where the right-aligned humidity labels end.
      Dim dgrid As Integer = 200
      Dim hgrid As Integer = 165
      Dim leftGrid As Integer = 15
      Dim leftGrid2 As Integer = 15 + 30 + dgrid
      Dim leftGrid3 As Integer = leftGrid2 + 60 + dgrid
      Dim topGrid As Integer = 40
      Dim yEtich As Integer = topGrid + hgrid + fnt.Height + 2

      strFormat.Alignment = StringAlignment.Center
      gr.FillRectangle(bf, 0, 0, L, H)


      gr.FillRectangle(Brushes.White, leftGrid, topGrid, dgrid, hgrid)
      gr.FillRectangle(Brushes.White, leftGrid2, topGrid, dgrid, hgrid)
      penna.Color = Color.Blue
      ' With hgrid 165, a = 33, so the four inner lines sit 33, 66, 99 and 132 px below topGrid; a
      ' is reused afterwards as a running total.
      Dim a As Single = hgrid / 5
      For i As Integer = 1 To 4
         gr.DrawLine(penna, leftGrid, topGrid + a * i, leftGrid + dgrid, topGrid + a * i)
         gr.DrawLine(penna, leftGrid2, topGrid + a * i, leftGrid2 + dgrid, topGrid + a * i)
      Next

      ' The full wall thickness spans the 200 px grid width; the labels multiply thickness by 100
      ' for centimetres, so a 0.4 wall gives 500 px per unit.
      Dim pixPerM As Single = dgrid / vap.parete.spess

      a = 0
      ' a accumulates the thickness up to the end of each layer. A boundary line is skipped after
      ' the last layer because it falls on the grid border. Layers of 0.1 and 0.2 give the labels
      ' 10 and 30.
      For i As Integer = 1 To vap.parete.materiali.Count
         Dim mat = vap.parete.materiali.Item(i - 1)
         a = a + mat.spess
         Dim xG As Single = a * pixPerM
         If i < vap.parete.materiali.Count Then
            gr.DrawLine(penna, leftGrid + xG, topGrid, leftGrid + xG, topGrid + hgrid)
            gr.DrawLine(penna, leftGrid2 + xG, topGrid, leftGrid2 + xG, topGrid + hgrid)
         End If
         gr.DrawString((a * 100).ToString("0"), fnt, Brushes.Black, leftGrid + xG, topGrid + hgrid, strFormat)
         gr.DrawString((a * 100).ToString("0"), fnt, Brushes.Black, leftGrid2 + xG, topGrid + hgrid, strFormat)
      Next

      ' The red line is 30% of the grid height below the top; on the humidity scale, where 100% is
      ' the top, that marks 70%.
      a = hgrid * 0.3
         penna.Color = Color.Red
         gr.DrawLine(penna, leftGrid2, topGrid + a, leftGrid2 + dgrid, topGrid + a)
         gr.DrawString("0", fnt, Brushes.Black, leftGrid, topGrid + hgrid, strFormat)
         gr.DrawString("0", fnt, Brushes.Black, leftGrid2, topGrid + hgrid, strFormat)

         gr.DrawString("Spessore [cm]", fnt, Brushes.Black, leftGrid, yEtich, StringFormat.GenericDefault)
         gr.DrawString("Spessore [cm]", fnt, Brushes.Black, leftGrid2, yEtich, StringFormat.GenericDefault)

         fnt.Dispose()
         fnt = New Font("MS Sans Serif", sizeFont, FontStyle.Bold)
         gr.DrawString("Pressione di saturazione [Pa]", fnt, Brushes.Green, leftGrid2, 0, StringFormat.GenericDefault)

         penna.Color = Color.Black
         gr.DrawString("Temperatura [°C]", fnt, Brushes.Black, leftGrid, topGrid - fnt.Height - 5, StringFormat.GenericDefault)
         gr.DrawString("Pressione nell'interfaccia [Pa]", fnt, Brushes.Black, leftGrid2, fnt.Height, StringFormat.GenericDefault)
         gr.DrawString("Umidità relativa [%]", fnt, Brushes.Red, leftGrid2, 2 * fnt.Height, StringFormat.GenericDefault)
         fnt.Dispose()
         fnt = New Font("MS Sans Serif", sizeFont, FontStyle.Regular)
         ' Both scales start at 0 and grow until they exceed every interface value with a margin:
         ' steps of 5 for temperature, steps of 500 for saturation pressure. For example, a
         ' highest temperature of 19.2 gives 25 (20 is not above 20.2), and 2300 Pa gives 2500.
         If Index > 0 Then
            Dim maxTemp As Double = 0
            Dim maxPress As Double = 0
            For Each inter As clsInterfaccia In vap.interfacce
               Do Until maxTemp > inter.Temp(Index) + 1
                  maxTemp = maxTemp + 5
               Loop
               Do Until maxPress > inter.PressS(Index) + 100
                  maxPress = maxPress + 500
               Loop

            Next
            strFormat.Alignment = StringAlignment.Far
            a = hgrid / 5
            ' Five labels are placed at each fifth of the scale, right-aligned to the grid's left
            ' edge; the humidity labels read 20% to 100%.
            For i As Integer = 1 To 5
               Dim yaux As Single = (topGrid + hgrid) - i * a
               gr.DrawString((i * maxTemp / 5).ToString, fnt, Brushes.Black, leftGrid, yaux, strFormat)
               gr.DrawString((i * maxPress / 5).ToString, fnt, Brushes.Black, leftGrid2, yaux, strFormat)
               gr.DrawString((i * 100 / 5).ToString & "%", fnt, Brushes.Red, leftGrid3, yaux, strFormat)
            Next

            penna.Dispose()
            penna = New Pen(Color.Black, 3)
            ' The curves start at the first interface. Their x start is advanced past the first
            ' bVent layers, so those layers are not covered by the profile.
            Dim interf As clsInterfaccia = vap.interfacce(0)
            Dim xS As Single = leftGrid
            For i As Integer = 1 To vap.parete.bVent
               Dim mat As clsMateriale = vap.parete.materiali(i - 1)
               xS = xS + mat.spess * pixPerM
            Next

            ' A value v maps to bottom − v·hgrid/max, so 12.5 with maxTemp 25 lands at mid-height.
            ' Humidity uses Press/PressS times hgrid, which puts 100% at the top of the grid.
            Dim y0 As Single = (topGrid + hgrid) - interf.Temp(Index) * hgrid / maxTemp
            Dim y0P As Single = (topGrid + hgrid) - interf.Press(Index) * hgrid / maxPress
            Dim y0PS As Single = (topGrid + hgrid) - interf.PressS(Index) * hgrid / maxPress
            Dim y0UR As Single = (topGrid + hgrid) - interf.Press(Index) / interf.PressS(Index) * hgrid
            ' Each pass draws one segment from the previous interface to this one, advancing x by
            ' the interface's spess. The right-panel curves reuse the same x shifted by leftGrid2
            ' − leftGrid = 230 px. The end points are then carried forward as the next start
            ' points.
            For i As Integer = 2 To vap.interfacce.Count

               interf = vap.interfacce(i - 1)
               Dim xs1 As Single = xS + interf.spess * pixPerM
               Dim y1 As Single = (topGrid + hgrid) - interf.Temp(Index) * hgrid / maxTemp
               Dim y1P As Single = (topGrid + hgrid) - interf.Press(Index) * hgrid / maxPress
               Dim y1PS As Single = (topGrid + hgrid) - interf.PressS(Index) * hgrid / maxPress
               Dim y1UR As Single
               ' A zero saturation pressure would divide by zero, so the end point is set to y 0
               ' instead.
               If interf.PressS(Index) = 0 Then
                  y1UR = 0
               Else
                  y1UR = (topGrid + hgrid) - interf.Press(Index) / interf.PressS(Index) * hgrid
               End If

               penna.Color = Color.Black
               gr.DrawLine(penna, xS, y0, xs1, y1)
               gr.DrawLine(penna, leftGrid2 - leftGrid + xS, y0P, leftGrid2 - leftGrid + xs1, y1P)
               penna.Color = Color.Green
               gr.DrawLine(penna, leftGrid2 - leftGrid + xS, y0PS, leftGrid2 - leftGrid + xs1, y1PS)
               penna.Color = Color.Red
               gr.DrawLine(penna, leftGrid2 - leftGrid + xS, y0UR, leftGrid2 - leftGrid + xs1, y1UR)
               xS = xs1
               y0 = y1
               y0P = y1P
               y0PS = y1PS
               y0UR = y1UR
            Next
         End If


         ' The grid borders are drawn last, so they sit on top of the thick curves.
         penna.Width = 1
         penna.Color = Color.Black
         gr.DrawRectangle(penna, leftGrid, topGrid, dgrid, hgrid)
         gr.DrawRectangle(penna, leftGrid2, topGrid, dgrid, hgrid)

         gr.Flush()
      ' The PictureBox keeps img itself, so the bitmap is not disposed here.
      If Not pic Is Nothing Then
         pic.Image = img
      End If

      If sFile <> "" Then
         ' GetFullPath resolves a relative file name against the current directory.
         img.Save(IO.Path.GetFullPath(sFile), System.Drawing.Imaging.ImageFormat.Jpeg)
      End If

         gr.Flush()
         gr.Dispose()
         penna.Dispose()
         fnt.Dispose()
         bf.Dispose()
   End Sub

	''' <summary>
	''' Each layer becomes a rectangle whose size along the stacking direction is its share of
	''' par.spess, inside the frame left by the four margins. orient 100 means par.orient is used.
	''' Positive values lay the layers left to right at full frame height, −2 and 0 stack them top
	''' down, and −1 stacks them bottom up. L and H are read from pic when 0, so pic may be Nothing
	''' only when both are given.
	''' </summary>
	Public Sub graficoCI(ByRef pic As PictureBox, ByRef par As clsParete, ByVal bSx As Single, ByVal bDx As Single, ByVal bSopra As Single, ByVal bSotto As Single, Optional ByVal sFile As String = "", Optional ByVal L As Integer = 0, Optional ByVal H As Integer = 0, Optional ByVal orient As Integer = 100)
		'orient=-1 da alto a basso
		'orient=-2 di faccia sopra
      'orient=1 da sinistra destra
      'orient=2 di faccia sotto
      If L = 0 Then L = pic.Width
      If H = 0 Then H = pic.Height
		Dim img As New Bitmap(L, H)
		Dim gr As Graphics = Graphics.FromImage(img)
		Dim oriented As Integer
		If orient = 100 Then
			oriented = par.orient
		Else
			oriented = orient
		End If
		' The old picture is cleared first, so a wall with no layers leaves the PictureBox empty
		' and nothing is saved.
		If Not pic Is Nothing Then pic.Image = Nothing
		With par.materiali
			If .Count = 0 Then
				gr.Dispose()
				img.Dispose()
				Exit Sub
			End If
         gr.FillRectangle(Brushes.White, 0, 0, L, H)
      gr.DrawRectangle(Pens.Black, bSx, bSopra, L - bSx - bDx, H - bSopra - bSotto)

      Dim X, Y, dx, dy As Single
         ' The dimension that does not depend on the layer is fixed here: the full frame height
         ' for side-by-side layers, the full frame width for stacked ones.
         If oriented > 0 Then
				X = bSx
            Y = bSopra
				dy = H - bSopra - bSotto
			Else
				X = bSx
            dx = L - bSx - bDx
            Y = bSopra
			End If
			' calcTot runs before the loop reads par.spess for scaling.
			par.calcTot()
			For i As Integer = 1 To .Count
				Dim mat As clsMateriale = .Item(i - 1)
				Dim cc As Color = coloreCI(mat.cat)
				Dim bb As New SolidBrush(cc)
				' Layers with bUte = 1 get a black diagonal hatch over their category colour
				' instead of a plain fill.
				Dim bbh As New HatchBrush(HatchStyle.BackwardDiagonal, Color.Black, cc)
				If oriented > 0 Then
					' For a 0.1 layer in a 0.4 wall with a 400 px inner width, dx = 100.
					dx = mat.spess * (L - bSx - bDx) / par.spess
				Else
					dy = mat.spess * (H - bSopra - bSotto) / par.spess
				End If
            Select Case oriented
            Case -2, 0
               'da sopra a sotto                  
               If mat.bUte = 1 Then
                  gr.FillRectangle(bbh, X, Y, dx, dy)
               Else
                  gr.FillRectangle(bb, X, Y, dx, dy)
               End If
               gr.DrawRectangle(Pens.Black, X, Y, dx, dy)
               Y = Y + dy
            ' For example, with H = 200, both margins 10 and a first layer of height 30: Y = 10
            ' gives top = 200 − 10 + 10 − 10 − 30 = 160, so the layer fills 160–190 and touches
            ' the frame bottom.
            Case -1
               'da sotto a sopra
               If mat.bUte = 1 Then
                  ' Layers stack upward from the frame bottom, y = H - bSotto, as Y grows
                  ' from bSopra.
                  gr.FillRectangle(bbh, X, H - bSotto + bSopra - Y - dy, dx, dy)
               Else
                  gr.FillRectangle(bb, X, H - bSotto + bSopra - Y - dy, dx, dy)
               End If
               gr.DrawRectangle(Pens.Black, X, H - bSotto + bSopra - Y - dy, dx, dy)
               Y = Y + dy
            Case Else
               'da sinistra a destra
               If mat.bUte = 1 Then
                  gr.FillRectangle(bbh, X, Y, dx, dy)
               Else
                  gr.FillRectangle(bb, X, Y, dx, dy)
               End If
               gr.DrawRectangle(Pens.Black, X, Y, dx, dy)
               X = X + dx

            End Select
            bb.Dispose()
            bbh.Dispose()

         Next
      End With
      gr.Flush()
      If Not pic Is Nothing Then
         ' A clone is handed over because img is disposed at the end of this routine.
         pic.Image = img.Clone()
      End If
      If sFile <> "" Then
         img.Save(IO.Path.GetFullPath(sFile), System.Drawing.Imaging.ImageFormat.Jpeg)
      End If
      gr.Dispose()
      img.Dispose()

   End Sub

   ''' <summary>
   ''' CIV and CIS have fixed module colours; every other category takes its colour from
   ''' anitGraf.colore.
   ''' </summary>
   Public Function coloreCI(ByVal cat As String) As Color
      Select Case cat
      Case "CIV"
         coloreCI = colRosso
      Case "CIS"
         coloreCI = colVerde
      Case Else
         coloreCI = anitGraf.colore(cat)
      End Select
   End Function


   ''' <summary>
   ''' Applies the bribevel resource and the shared applCol scheme to the form through
   ''' anitForm.colForm.
   ''' </summary>
   Public Sub colForm(ByRef frm As Form)
      anitForm.colForm(frm, My.Resources.bribevel, applCol)
   End Sub

   ''' <summary>
   ''' indBagnato is a 1-based layer index, and 0 means nothing is drawn. A red vertical line is
   ''' drawn through the middle of that layer, from bSopra down to 5 px below the bottom margin.
   ''' pic.Image must already hold a bitmap. With layers 0.1 and 0.2 and indBagnato 2, xS = 0.1 +
   ''' 0.1 = 0.2.
   ''' </summary>
   Public Sub grafBagnato(ByRef pic As PictureBox, ByRef parete As clsParete, ByVal bSx As Single, ByVal bDx As Single, ByVal bSopra As Single, ByVal bSotto As Single)
		If parete.indBagnato = 0 Then Exit Sub
		Dim img As Bitmap = pic.Image
		Dim gr As Graphics = Graphics.FromImage(img)
      Dim penna As Pen
		Dim xBas, xAlt, yAlt, yBas As Single
		Dim xS As Double
		yAlt = bSopra
      yBas = pic.Height() - bSotto + 5 'Pixel le quote sono in cm
		penna = New Pen(Color.Red, 2)
		xS = 0
		For i As Integer = 1 To parete.indBagnato - 1
			xS = xS + parete.materiali(i - 1).spess
		Next
		xS = xS + 1 / 2 * parete.materiali(parete.indBagnato - 1).spess
      xBas = bSx + xS * (pic.Width - bSx - bDx) / parete.spess 'Pixel le quote sono in cm
		xAlt = xBas
		gr.DrawLine(penna, xBas, yAlt, xAlt, yBas)
		gr.Flush()
		pic.Image = img
		gr.Dispose()
		penna.Dispose()
	End Sub

   ''' <summary>
   ''' Marks the inner interfaces with vertical lines, red where bCond is set and black otherwise,
   ''' each numbered below the frame. x starts after spessFuoriInterc and advances by each
   ''' interface's spess, scaled like graficoCI. pic.Image must already hold a bitmap.
   ''' </summary>
   Public Sub grafInterf(ByRef pic As PictureBox, ByRef vap As clsGlaser, ByVal bSx As Single, ByVal bDx As Single, ByVal bSopra As Single, ByVal bSotto As Single)
      Dim img As Bitmap = pic.Image
      Dim gr As Graphics = Graphics.FromImage(img)

      Dim fnt As New Font("MS Sans Serif", 8)
      Dim xBas, xAlt, yAlt, yBas As Single
      yAlt = bSopra
      yBas = pic.Height - bSotto + 5
      xBas = bSx + CSng(vap.parete.spessFuoriInterc * (pic.Width - bSx - bDx) / vap.parete.spess) 'Pixel le quote sono in cm
      xAlt = xBas
      ' The first and last interfaces are skipped, so labels run from 1 to Count − 2.
      For i As Integer = 2 To vap.interfacce.Count - 1
         Dim inter As clsInterfaccia = vap.interfacce(i - 1)
         xBas = xAlt + CSng(inter.spess * (pic.Width - bSx - bDx) / vap.parete.spess)
         xAlt = xBas
         If inter.bCond Then
            gr.DrawLine(Pens.Red, xBas, yAlt, xAlt, yBas)
         Else
            gr.DrawLine(Pens.Black, xBas, yAlt, xAlt, yBas)
         End If
         gr.DrawString((i - 1).ToString, fnt, Brushes.Black, xBas - 5, yBas)
      Next
      gr.Flush()
      pic.Image = img
      gr.Dispose()
   End Sub


	''' <summary>
	''' Plots twelve Ma values per bCond interface on a 300 by 150 grid. Its height is scaled to
	''' maxMa, and the axis labels show the values times 1000. A coloured legend row for each curve
	''' sits to the right of the grid.
	''' </summary>
	Public Sub graficoCond(ByRef pic As PictureBox, ByRef vap As clsGlaser, Optional ByVal sFile As String = "", Optional ByVal largh As Integer = 0, Optional ByVal alt As Integer = 0)

		Dim L, H As Integer
		Dim bf As Brush
		Dim img As Bitmap
		Dim gr As Graphics
		If pic Is Nothing Then
			L = largh
			H = alt
		Else
			L = pic.ClientSize.Width
			H = pic.ClientSize.Height
		End If
		img = New Bitmap(L, H)
		gr = Graphics.FromImage(img)


		If pic Is Nothing Then
			bf = New SolidBrush(Color.White)   'colori nominali
		Else
			bf = New SolidBrush(applCol.colSfondo)
		End If
		Dim penna = New Pen(Color.Black, 0.3)
		Dim sizeFont As Single = 7.5
		Dim strFormat As StringFormat
		strFormat = StringFormat.GenericDefault.Clone()
		Dim fnt As New Font("MS Sans Serif", sizeFont, FontStyle.Regular)

		Dim leftGrid As Integer = 30
		Dim topGrid As Integer = 30

		Dim widthGrid As Integer = 300
		Dim heightGrid As Integer = 150
		Dim posY As Integer = topGrid

      ' Fix truncates the maximum, then steps of 0.1 raise it to at least MaMax, so 1.23 becomes
      ' 1.3. When MaMax is 0 or less, maxMa stays 0 and the gridlines, labels and curves below are
      ' all skipped.
      Dim maxMa As Double = Fix(vap.MaMax)

      Do Until maxMa >= vap.MaMax
         maxMa = maxMa + 0.1
      Loop

      gr.FillRectangle(bf, 0, 0, L, H)
      gr.FillRectangle(Brushes.White, leftGrid, topGrid, widthGrid, heightGrid)
      gr.DrawRectangle(penna, leftGrid, topGrid, widthGrid, heightGrid)

		' hGrig = 30. wGrig is 300/11 rounded to 27 by the Integer assignment, so eleven columns
		' span 297 px, not 300.
		Dim hGrig As Integer = heightGrid / 5
		Dim wGrig As Integer = widthGrid / 11
		strFormat.Alignment = StringAlignment.Far

      If maxMa > 0 Then
      For i As Integer = 1 To 4
         Dim yRiga As Integer = topGrid + heightGrid - hGrig * i
         gr.DrawLine(Pens.Blue, leftGrid, yRiga, leftGrid + widthGrid, yRiga)
         gr.DrawString((1000 * i * maxMa / 5).ToString("0"), fnt, Brushes.Black, leftGrid, yRiga - fnt.Height / 2, strFormat)
      Next
      gr.DrawString((1000 * maxMa).ToString("0"), fnt, Brushes.Black, leftGrid, topGrid - fnt.Height / 2, strFormat)


      strFormat.Alignment = StringAlignment.Center
      ' Twelve month labels are placed at i = 0 to 11. The index passed to mese runs 10, 11, 12,
      ' then 1 to 9, and each name is cut to its first three characters.
      For i As Integer = 0 To 11
         Dim xP0Orig As Integer = leftGrid + wGrig * i
         If i > 0 And i < 11 Then
            gr.DrawLine(Pens.Blue, xP0Orig, topGrid, xP0Orig, topGrid + heightGrid)
         End If
         gr.DrawString(anitUtil.mese(IIf(i < 3, i + 10, i - 2)).Substring(0, 3), fnt, Brushes.Black, xP0Orig, topGrid + heightGrid, strFormat)
     Next

      Dim xP0, yP0, xP1, yP1 As Integer
      strFormat.Alignment = StringAlignment.Near
      Dim nCurva As Integer = 0
      For i As Integer = 1 To vap.interfacce.Count
         penna.Width = 2
         Dim inter As clsInterfaccia = vap.interfacce(i - 1)
         If inter.bCond Then

            nCurva += 1
            Dim bitR As Integer = 0
            Dim bitG As Integer = 0
            Dim bitB As Integer = 0
            ' The colour comes from the bits of nCurva: 1 blue, 2 green, 3 cyan, 4 red, 5 magenta,
            ' 6 yellow. From 7 on all channels stay 0, giving black.
            If nCurva < 7 Then
               bitR = nCurva \ 4
               Dim resto As Integer = nCurva - 4 * bitR
               bitG = resto \ 2
               bitB = resto - 2 * bitG
            End If
            ' Each plotted curve moves the legend down one text row plus 4 px.
            posY += fnt.Height + 4

            xP0 = leftGrid
            yP0 = topGrid + heightGrid - inter.Ma(1) * heightGrid / maxMa
            ' The curve colour comes from the bits of nCurva worked out above.
            penna.Color = Color.FromArgb(bitR * 255, bitG * 255, bitB * 255)

            bf.Dispose()
            bf = New SolidBrush(penna.Color)
            ' The legend names the first interface as the external surface and the last as the
            ' internal one; the others show their position minus one.
            If i = 1 Then
               gr.DrawString("Superficie esterna", fnt, bf, leftGrid + widthGrid + 61, posY - fnt.GetHeight / 2, strFormat)
            ElseIf i = vap.interfacce.Count Then
               gr.DrawString("Superficie interna", fnt, bf, leftGrid + widthGrid + 61, posY - fnt.GetHeight / 2, strFormat)
            Else
               gr.DrawString("Interfaccia " & i - 1, fnt, bf, leftGrid + widthGrid + 61, posY - fnt.GetHeight / 2, strFormat)
            End If
            gr.DrawLine(penna, leftGrid + widthGrid + 30, posY, leftGrid + widthGrid + 60, posY)
            ' Ma(1) starts at the left edge and each later month adds 27 px. The twelfth point is
            ' forced to the grid's right edge to cover the 3 px lost to rounding.
            For j As Integer = 2 To 12

               xP1 = xP0 + wGrig
               If j = 12 Then
                  xP1 = leftGrid + widthGrid
               End If
               yP1 = topGrid + heightGrid - inter.Ma(j) * heightGrid / maxMa
               gr.DrawLine(penna, xP0, yP0, xP1, yP1)
               xP0 = xP1
               yP0 = yP1
            Next
         End If
      Next
      End If
      gr.Flush()
      If Not pic Is Nothing Then
         pic.Image = img
      End If

      If sFile <> "" Then
         img.Save(IO.Path.GetFullPath(sFile), System.Drawing.Imaging.ImageFormat.Jpeg)
      End If

         gr.Flush()
         gr.Dispose()
         penna.Dispose()
         fnt.Dispose()
         bf.Dispose()

   End Sub

   ''' <summary>
   ''' Draws 25 hourly points (0 to 24) as three curves on a 6 by 5 grid: black for
   ''' prog.clima.tempOraEst, red for te itself, green for te.TsupInt. All three share the scale set
   ''' by tempMassima.
   ''' </summary>
   Public Sub graficoTE(ByRef pic As PictureBox, ByRef te As clsTempEst, Optional ByVal sFile As String = "", Optional ByVal largh As Integer = 0, Optional ByVal alt As Integer = 0)

		Dim L, H As Integer
      Dim tempMassima As Integer
      Dim pixPerGrado, stepperiodH, stepperiodD As Single
		Dim img As Bitmap

      Dim margine As Integer
		Dim gr As Graphics

		If pic Is Nothing Then
			L = largh
			H = alt
		Else
			L = pic.ClientSize.Width
			H = pic.ClientSize.Height
		End If
		img = New Bitmap(L, H)
		gr = Graphics.FromImage(img)


      Dim bf As Brush
      If pic Is Nothing Then
         bf = New SolidBrush(Color.White)   'colori nominali
      Else
         bf = New SolidBrush(applCol.colSfondo)
      End If

      Dim penna = New Pen(Color.Black, 2)
      Dim pennaR = New Pen(Color.Red, 2)
      Dim pennaG = New Pen(Color.Green, 2)

      Dim fnt As New Font("MS Sans Serif", 8.25, FontStyle.Regular)

      margine = 30
      ' tempMassima starts at 0 and rises by 10 until it is above te(1) to te(24); a peak of 23.5
      ' or 20 gives 30. te(0), the outdoor series and TsupInt are not included in this scale.
      For i As Integer = 1 To 24
         Do Until te(i) < tempMassima
            tempMassima += 10
         Loop
      Next

      ' If no value reaches 0, the scale stays 0. The routine then releases its objects and
      ' returns, leaving the PictureBox image and any file untouched.
      If tempMassima = 0 Then
         gr.Dispose()
         img.Dispose()
         penna.Dispose()
         pennaR.Dispose()
         pennaG.Dispose()
         bf.Dispose()
         fnt.Dispose()
         Exit Sub
      End If

      ' With H = 200 and tempMassima 30, there are 140 px for 30 °C, about 4.67 px per degree.
      pixPerGrado = (H - 2 * margine) / tempMassima

      gr.FillRectangle(bf, 0, 0, L, H)
      gr.FillRectangle(Brushes.White, margine, margine, L - 2 * margine, H - 2 * margine)

      'righe orizzontali e scrivo le T
      stepperiodH = (H - 2 * margine) / 5
      For i As Integer = 1 To 4            'scrivo le temperature
         gr.DrawLine(Pens.Blue, margine, margine + i * stepperiodH, L - margine, margine + i * stepperiodH)
         ' Each label is a fifth of the scale, so 30 gives 6, 12, 18 and 24 °C.
         gr.DrawString(i * tempMassima / 5 & "°C", fnt, Brushes.Black, 0, H - margine - stepperiodH * i - 4)
      Next

      'righe verticali
      stepperiodD = (L - 2 * margine) / 6
      ' Six columns of 4 hours each, labelled 4h to 20h.
      For i As Integer = 1 To 5
         gr.DrawLine(Pens.Blue, margine + i * stepperiodD, margine, margine + i * stepperiodD, H - margine)
         gr.DrawString(i * 4 & "h", fnt, Brushes.Black, margine + i * stepperiodD - 10, H - 25)
      Next

      gr.DrawRectangle(Pens.Black, margine, margine, L - 2 * margine, H - 2 * margine)


      ' The step is redefined to one hour of the 24 for plotting.
      stepperiodD = (L - 2 * margine) / 24

      Dim x0, y0, y0E, y0Int, x1, y1, y1E, y1Int, delta As Single
      x0 = margine
      ' Each curve starts at its hour-0 value. Every later point subtracts the hourly change times
      ' pixPerGrado, which lands where a direct mapping of the value would.
      y0E = (H - margine) - pixPerGrado * modPan.prog.clima.tempOraEst(0)
      y0 = (H - margine) - pixPerGrado * te(0)
      y0Int = (H - margine) - pixPerGrado * te.TsupInt(0)
      For i As Integer = 1 To 24
         x1 = x0 + stepperiodD
         delta = pixPerGrado * (modPan.prog.clima.tempOraEst(i) - modPan.prog.clima.tempOraEst(i - 1))
         y1E = y0E - delta
         gr.DrawLine(penna, x0, y0E, x1, y1E) 'temp est

         delta = pixPerGrado * (te(i) - te((i - 1)))
         y1 = y0 - delta
         gr.DrawLine(pennaR, x0, y0, x1, y1)  'temp locale

         delta = pixPerGrado * (te.TsupInt(i) - te.TsupInt((i - 1)))
         y1Int = y0Int - delta
         gr.DrawLine(pennaG, x0, y0Int, x1, y1Int)  'temp dello glaser

         x0 = x1
         y0E = y1E
         y0 = y1
         y0Int = y1Int

      Next

      gr.Flush()
      If Not pic Is Nothing Then
         pic.Image = img
      End If

      If sFile <> "" Then
         img.Save(IO.Path.GetFullPath(sFile), System.Drawing.Imaging.ImageFormat.Jpeg)
      End If

      gr.Flush()
      gr.Dispose()
      penna.Dispose()
      pennaR.Dispose()
      pennaG.Dispose()
      bf.Dispose()
      fnt.Dispose()

   End Sub
End Module
