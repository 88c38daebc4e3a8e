Imports it.anit.base
Imports System.Data
Imports Thermophon

''' <summary>
''' Saves a project through the main menu, reopens it and checks its data. It also opens a file that
''' is not a project, and a file whose layer table lacks the areaVent column.
''' </summary>
Public Class ArchivioTest
    ''' <summary>A project on Milano's climate with two walls of two layers; the second lies on the ground.</summary>
    Friend Shared Function progetto() As clsProgInvolucro
        Dim p As New clsProgInvolucro
        p.descr = "Casa d'Amico"
        p.anagr.committente = "Rossi" : p.anagr.email = "r@x.it"
        p.clima.sigla = "MI" : p.clima.IDcomune = 5
        p.condInt.indClass = 4
        For i As Integer = 1 To 2
            Dim w As New clsParete(p.clima)
            w.descr = "Parete " & i
            ' The masonry thickness grows with i, so it is 0.2 m in the first wall and 0.4 m in
            ' the second, which the reopen check expects.
            w.materiali.Add(New clsMateriale With {.cat = "MUR", .descr = "Laterizio", .spess = 0.2 * i, .rho = 800, .lambda = 0.3, .C = 840, .mu = 9})
            w.materiali.Add(New clsMateriale With {.cat = "INT", .descr = "Intonaco", .spess = 0.015, .rho = 1400, .lambda = 0.7, .C = 1000, .mu = 10})
            w.calcTot() : w.calcF()
            p.pareti.Add(w)
        Next
        ' Index 1 is the second wall. These values are set after the loop and checked again after
        ' reopening.
        p.pareti(1).orient = -1 : p.pareti(1).bSupE = 2
        p.pareti(1).condSup.controTerra.P = 40 : p.pareti(1).condSup.controTerra.area = 100
        Return p
    End Function

    <Fact>
    Public Sub SalvaConNomeEApriRiportanoIlProgetto()
        App.ui(Sub()
                   ' Now.Ticks makes each run's file name new, so an earlier run's file is never
                   ' the one opened.
                   Dim f As String = IO.Path.Combine(IO.Path.GetTempPath, "prova" & Now.Ticks & ".ci")
                   modPan.prog = progetto()
                   ' Wall 1 starts with an air layer, whose row older files hold without the areaVent column.
                   modPan.prog.pareti(0).materiali.Insert(0, New clsMateriale With {.cat = "INA", .descr = "Aria", .spess = 0.05, .rho = 1.2, .C = 1000, .mu = 1, .epsEst = 0.9, .epsInt = 0.9})
                   ' U of the second wall is taken from memory before saving, so the reopened
                   ' value can be compared with it to 6 decimals.
                   Dim U2 As Double = modPan.prog.pareti(1).U
                   ' The command writes to the path in App.fileDialogo; the next assert finds the
                   ' file there.
                   App.fileDialogo = f
                   App.main.mnuItemSalvaNome.Enabled = True ' as frmPareti does once structures exist
                   App.main.mnuItemSalvaNome.PerformClick()
                   Assert.True(IO.File.Exists(f))

                   ' Answering No to the save prompt lets New discard the project. Cancel is put
                   ' back at once, so no later prompt is answered by this No.
                   App.risposta = DialogResult.No
                   App.main.mnuItemNuovo.PerformClick()
                   App.risposta = DialogResult.Cancel
                   App.fileDialogo = f
                   ' Opening replaces the empty project in modPan.prog with the one read from f.
                   App.main.mnuItemApri.PerformClick()

                   Dim p = modPan.prog
                   Assert.Equal("Casa d'Amico", p.descr)
                   Assert.Equal("Rossi", p.anagr.committente)
                   ' Only sigla and IDcomune were set on the climate, yet the town's name is
                   ' expected after opening.
                   Assert.Equal("Milano", p.clima.comune)
                   Assert.Equal(4, p.condInt.indClass)
                   Assert.Equal({"Parete 1", "Parete 2"}, App.main.trvProg.Nodes(0).Nodes("ndPareti").Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray)
                   ' The second wall's masonry is 0.2 × 2 = 0.4 m.
                   Assert.Equal(0.4, p.pareti(1).materiali(0).spess, 6)
                   Assert.Equal(U2, p.pareti(1).U, 6)
                   Assert.Equal(2, p.pareti(1).bSupE)
                   Assert.Equal(40, p.pareti(1).condSup.controTerra.P)
                   Assert.True(Thermophon.My.MyProject.Forms.frmProg.Visible)

                   ' A file that is not a project: a message, and the open project and its file stay.
                   Dim rotto As String = f & ".rotto.ci"
                   IO.File.WriteAllText(rotto, "non è un progetto")
                   ' Clearing first lets Single see only the message from this open. Single fails
                   ' on none or on more than one.
                   App.messaggi.Clear()
                   App.fileDialogo = rotto
                   App.main.mnuItemApri.PerformClick()
                   Assert.StartsWith("Impossibile aprire il file " & rotto, App.messaggi.Single)
                   ' The same object, not an equal one, must still be the project, and sFile must
                   ' still name f.
                   Assert.Same(p, modPan.prog)
                   Assert.Equal(f, modIO.sFile)

                   ' The same file without the areaVent column, as older versions wrote it: every layer is read.
                   Using cn As New SQLite.SQLiteConnection("Data Source=" & f)
                       cn.Open()
                       ' The columns listed are copied into a new table, the old one is dropped
                       ' and the copy takes its name. This leaves paretiMat without areaVent. The
                       ' copy must come before the drop.
                       For Each sql As String In {"CREATE TABLE vecchia AS SELECT IDpar, nr, IDmat, cat, descr, spess, lambda, rho, c, mu, epsInt, epsEst, vent, bUte, rigDin2 FROM paretiMat",
                                                  "DROP TABLE paretiMat", "ALTER TABLE vecchia RENAME TO paretiMat"}
                           Dim cmd As New SQLite.SQLiteCommand(sql, cn)
                           cmd.ExecuteNonQuery()
                       Next
                   End Using
                   App.fileDialogo = f
                   App.main.mnuItemApri.PerformClick()
                   ' The inserted air layer must come back first, ahead of the two layers every
                   ' wall was built with.
                   Assert.Equal({"INA", "MUR", "INT"}, modPan.prog.pareti(0).materiali.Select(Function(m) m.cat).ToArray)
               End Sub)
    End Sub
End Class

''' <summary>
''' Saves the project's walls to the user archive several times. Duplicate names get the answers
''' queued in App.risposteArchivio.
''' </summary>
Public Class SalvaInArchivioTest
    ''' <summary>
    ''' Reads a wall's spess from the user archive by its description, with the value bound as a
    ''' parameter.
    ''' </summary>
    Private Shared Function spessArchivio(ByVal descr As String) As Double
        Using cn As New SQLite.SQLiteConnection("Data Source=" & anitIO.percorsoUte & "/norvezaU.mdb")
            cn.Open()
            Dim cmd As New SQLite.SQLiteCommand("SELECT spess FROM pareti WHERE descr = @d", cn)
            cmd.Parameters.AddWithValue("@d", descr)
            Return CDbl(cmd.ExecuteScalar)
        End Using
    End Function

    ''' <summary>
    ''' Sets the first layer of every wall to spess and recomputes the totals. It then queues the
    ''' button answers and saves to the archive. The final assert checks that every queued answer
    ''' was used.
    ''' </summary>
    Private Shared Sub salvaTutti(ByVal spess As Double, ParamArray risposte() As String)
        For Each par As clsParete In modPan.prog.pareti
            par.materiali(0).spess = spess : par.calcTot()
        Next
        For Each r As String In risposte
            App.risposteArchivio.Enqueue(r)
        Next
        App.main.mnuItemSalvaArch.PerformClick()
        Assert.Empty(App.risposteArchivio)
    End Sub

    <Fact>
    Public Sub DoppioniSovrascrittiSaltatiOInterrottiComeRisposto()
        App.ui(Sub()
                   modPan.prog = ArchivioTest.progetto()
                   ' The ticks make both names new to the archive, so the first save meets no
                   ' duplicates and shows no prompt.
                   Dim n1 = "Archivio A " & Now.Ticks, n2 = "Archivio B " & Now.Ticks
                   modPan.prog.pareti(0).descr = n1 : modPan.prog.pareti(1).descr = n2
                   App.main.mnuItemSalvaArch.Enabled = True
                   App.messaggi.Clear()
                   salvaTutti(0.1)
                   Assert.Equal({"Salvataggio effettuato"}, App.messaggi)
                   ' spess is the wall's total: the first layer plus 0.015 of plaster.
                   salvaTutti(0.2, "btnSalta", "btnSovrascrivi")
                   ' Answers are used in wall order. The first wall was skipped and keeps 0.1 +
                   ' 0.015 = 0.115; the second was overwritten with 0.2 + 0.015 = 0.215.
                   Assert.Equal(0.115, spessArchivio(n1), 6)
                   Assert.Equal(0.215, spessArchivio(n2), 6)
                   ' A single answer covers both duplicates, and both walls become 0.3 + 0.015 =
                   ' 0.315.
                   salvaTutti(0.3, "btnSovrascriviTutti")
                   Assert.Equal(0.315, spessArchivio(n1), 6)
                   Assert.Equal(0.315, spessArchivio(n2), 6)
                   ' Stopping at the first duplicate writes neither wall, so both keep 0.315.
                   salvaTutti(0.4, "btnInterrompi")
                   Assert.Equal(0.315, spessArchivio(n1), 6)
                   Assert.Equal(0.315, spessArchivio(n2), 6)
               End Sub)
    End Sub
End Class
