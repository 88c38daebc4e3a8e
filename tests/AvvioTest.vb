Imports it.anit.base
Imports Thermophon

''' <summary>
''' After start-up, three connections are open, the user archive file exists and there are no
''' start-up messages. The tree root has exactly four children, in this order.
''' </summary>
Public Class AvvioTest
    <Fact>
    Public Sub AvvioApreDatabaseEAlbero()
        App.ui(Sub()
                   Assert.Equal(ConnectionState.Open, anitIO.conn.State)
                   Assert.Equal(ConnectionState.Open, modIO.connUte.State)
                   Assert.Equal(ConnectionState.Open, modIO.connCI.State)
                   Assert.True(IO.File.Exists(anitIO.percorsoUte & "/norvezaU.mdb"))
                   Assert.Empty(App.messaggiAvvio)
                   Dim nd As TreeNode = App.main.trvProg.Nodes(0)
                   Assert.Equal("Dati del progetto", nd.Text)
                   Assert.Equal({"Dati climatici esterni", "Dati climatici interni", "Elenco strutture", "Relazione progetto"}, nd.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray)
               End Sub)
    End Sub
End Class
