Imports it.anit.base
Imports Thermophon

''' <summary>
''' New on a project with a wall asks to save the current project. Cancel keeps the project; No
''' replaces it and clears the file name, the title and the climate screen.
''' </summary>
Public Class ProgettoTest
    <Fact>
    Public Sub NuovoChiedeDiSalvareEAnnullaTieneIlProgetto()
        App.ui(Sub()
                   modPan.prog = New clsProgInvolucro
                   modPan.prog.pareti.Add(New clsParete(modPan.prog.clima))
                   Dim vecchio = modPan.prog
                   ' A file name and a matching title are set, so the test can check that New
                   ' clears both.
                   modIO.sFile = "a.ci" : App.main.Text = "THERMOPHON - a.ci"
                   ' A province is selected on the climate screen first, so the test can see it
                   ' cleared after New.
                   Thermophon.My.MyProject.Forms.frmClima.cboProv.SelectedItem = "MI - Milano"
                   App.messaggi.Clear()
                   ' Cancel at the save prompt must leave the same project object in place.
                   App.risposta = DialogResult.Cancel
                   App.main.mnuItemNuovo.PerformClick()
                   Assert.Equal({"Salvare il progetto corrente?"}, App.messaggi)
                   Assert.Same(vecchio, modPan.prog)

                   ' Answering No discards without saving. The new project has no walls and the
                   ' tree has no structure nodes.
                   App.risposta = DialogResult.No
                   App.main.mnuItemNuovo.PerformClick()
                   App.risposta = DialogResult.Cancel
                   Assert.NotSame(vecchio, modPan.prog)
                   Assert.Empty(modPan.prog.pareti)
                   Assert.Equal(0, App.main.trvProg.Nodes(0).Nodes("ndPareti").Nodes.Count)
                   ' The next Salva asks for a name; the climate screen shows no province, so choosing
                   ' the same one again loads its climate.
                   Assert.Equal("", modIO.sFile)
                   Assert.DoesNotContain("a.ci", App.main.Text)
                   ' Selecting the province again must fire the change on the cleared combo and
                   ' load MI into the new project's climate.
                   App.clic(App.main.trvProg.Nodes(0).Nodes("ndClimaEst"))
                   Dim f As frmClima = Thermophon.My.MyProject.Forms.frmClima
                   Assert.Null(f.cboProv.SelectedItem)
                   f.cboProv.SelectedItem = "MI - Milano"
                   Assert.Equal("MI", modPan.prog.clima.sigla)
                   f.Hide()
               End Sub)
    End Sub
End Class

''' <summary>
''' The tree refuses the interior climate and the structure list while no exterior climate is set.
''' It shows a message for each and keeps frmPareti hidden.
''' </summary>
Public Class AlberoTest
    <Fact>
    Public Sub ClimaInternoEStruttureRifiutatiSenzaClimaEsterno()
        App.ui(Sub()
                   modPan.prog = New clsProgInvolucro
                   Dim nd As TreeNode = App.main.trvProg.Nodes(0)
                   App.messaggi.Clear()
                   App.clic(nd.Nodes("ndClimaInt"))
                   App.clic(nd.Nodes("ndPareti"))
                   Assert.Equal({"Selezionare i dati climatici esterni", "Selezionare i dati climatici"}, App.messaggi)
                   Assert.False(Thermophon.My.MyProject.Forms.frmPareti.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub ChiusuraConStruttureChiedeEAnnullaLaTieneAperta()
        App.ui(Sub()
                   modPan.prog = New clsProgInvolucro
                   modPan.prog.pareti.Add(New clsParete(modPan.prog.clima))
                   App.messaggi.Clear()
                   ' Closing with a wall in the project asks to save. With the answer in place the
                   ' main form stays visible and the shared connection stays open.
                   App.main.Close()
                   Assert.Equal({"Salvare il progetto corrente?"}, App.messaggi)
                   Assert.True(App.main.Visible)
                   Assert.Equal(ConnectionState.Open, anitIO.conn.State)
               End Sub)
    End Sub
End Class
