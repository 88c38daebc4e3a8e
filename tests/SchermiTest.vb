Imports it.anit.base
Imports Thermophon

Public Class SchermiTest
    ''' <summary>
    ''' The root node is read afresh from the tree on each use.
    ''' </summary>
    Private Shared ReadOnly Property nd As TreeNode
        Get
            Return App.main.trvProg.Nodes(0)
        End Get
    End Property

    ''' <summary>
    ''' Starts a new project: the save prompt is answered No, then Cancel is put back so that later
    ''' prompts keep the project.
    ''' </summary>
    Private Shared Sub nuovo()
        App.risposta = DialogResult.No : App.main.mnuItemNuovo.PerformClick() : App.risposta = DialogResult.Cancel
    End Sub

    <Fact>
    Public Sub DatiProgettoArrivanoAlProgettoEAlFile()
        App.ui(Sub()
                   nuovo()
                   ' Clicking the root shows frmProg for the current project.
                   App.clic(nd)
                   Dim f As frmProg = Thermophon.My.MyProject.Forms.frmProg
                   ' Typed text reaches modPan.prog at once; no save command runs before the next
                   ' asserts.
                   f.txtDescr.Text = "Casa Rossi"
                   f.txtCommittente.Text = "Mario Rossi"
                   ' The apostrophe must survive the write and the read back through SQL.
                   f.txtCommento.Text = "l'apostrofo"
                   Assert.Equal("Casa Rossi", modPan.prog.descr)
                   Assert.Equal("l'apostrofo", modPan.prog.anagr.commento)
                   ' The exterior climate is set directly, without the climate form.
                   modPan.prog.clima.sigla = "MI"
                   Dim fn As String = IO.Path.Combine(IO.Path.GetTempPath, "dati" & Now.Ticks & ".ci")
                   modIO.sFile = fn
                   ' salva writes to sFile, with no dialog.
                   modIO.salva()
                   Using c As New System.Data.SQLite.SQLiteConnection("Data Source=" & fn)
                       c.Open()
                       Dim cmd As New System.Data.SQLite.SQLiteCommand("SELECT descr FROM prog", c)
                       Assert.Equal("Casa Rossi", CStr(cmd.ExecuteScalar))
                       ' Two columns are joined with '|' so that one scalar query checks both.
                       cmd.CommandText = "SELECT committente || '|' || commento FROM anagr"
                       Assert.Equal("Mario Rossi|l'apostrofo", CStr(cmd.ExecuteScalar))
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub ClimaInternoSbloccaElencoStrutture()
        App.ui(Sub()
                   nuovo()
                   ' With only the exterior climate set, the structure list is still refused until
                   ' the interior climate is chosen.
                   modPan.prog.clima.sigla = "MI"
                   App.messaggi.Clear()
                   App.clic(nd.Nodes("ndPareti"))
                   Assert.Equal({"Selezionare i dati climatici interni"}, App.messaggi)
                   App.clic(nd.Nodes("ndClimaInt"))
                   Dim f As frmClimaInt = Thermophon.My.MyProject.Forms.frmClimaInt
                   f.rbtDati1.Checked = True
                   ' A decimal comma is typed; Tint must become 18.5, and the grid shows it with a
                   ' point.
                   f.txtTempInt.Text = "18,5"
                   Assert.Equal(18.5, modPan.prog.condInt.Tint)
                   Assert.Equal("18.5", f.grdClimaInt.Rows(0).Cells(3).Value)
                   App.messaggi.Clear()
                   ' Once the interior climate is set, the structure list opens with no message.
                   App.clic(nd.Nodes("ndPareti"))
                   Assert.Empty(App.messaggi)
                   Assert.True(Thermophon.My.MyProject.Forms.frmPareti.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub VerificaTrasmittanzeSopraESottoIlLimite()
        App.ui(Sub()
                   nuovo()
                   modPan.prog.clima.sigla = "MI"
                   ' Zone E walls, DM 26/06/2015 limit 0.28 (LOMBARDIA from 2016). 0.30 m of λ 0.8: U = 1/(0.17 + 0.375) = 1.83;
                   ' with 0.12 m of λ 0.035 on it: U = 1/(0.545 + 3.4286) = 0.252.
                   For i As Integer = 1 To 2
                       Dim p As New clsParete(modPan.prog.clima) With {.descr = "Muro " & i}
                       p.materiali.Add(New clsMateriale With {.cat = "MUR", .spess = 0.3, .lambda = 0.8, .rho = 1000, .C = 1000, .mu = 10})
                       If i = 2 Then p.materiali.Add(New clsMateriale With {.cat = "ISO", .spess = 0.12, .lambda = 0.035, .rho = 30, .C = 1400, .mu = 60})
                       p.calcTot()
                       modPan.prog.pareti.Add(p)
                       ' Each wall gets its tree node here. The test then clicks that node's first
                       ' child, which shows frmUlim.
                       App.main.aggiornaNodo(p, i)
                   Next
                   Dim f As frmUlim = Thermophon.My.MyProject.Forms.frmUlim
                   App.clic(nd.Nodes("ndPareti").Nodes(0).Nodes(0))
                   ' 0.3/0.8 = 0.375; 1/(0.17 + 0.375) = 1.8349, shown as 1.835, which is above
                   ' 0.28.
                   Assert.Equal("1.835", f.lblU.Text)
                   Assert.Equal("Verifica non superata", f.lblVerifica.Text)
                   App.clic(nd.Nodes("ndPareti").Nodes(1).Nodes(0))
                   ' 0.12/0.035 = 3.4286; 1/(0.545 + 3.4286) = 0.2517, shown as 0.252, which is
                   ' below 0.28.
                   Assert.Equal("0.252", f.lblU.Text)
                   Assert.Equal("Verifica superata", f.lblVerifica.Text)
               End Sub)
    End Sub
End Class
