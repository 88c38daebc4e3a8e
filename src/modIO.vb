' Connects the application to its databases at startup and moves a project between memory and Jet
' .mdb files through OleDb. impostaDBci sets the folders in anitIO, opens the SQLite database,
' then seeds and opens the per-user archive (connUte) and the shipped database (connCI). Saving
' runs salva → salvaProg → salvaParete → salvaParMat and salvaControTerra, with every row keyed by
' IDpar. Opening reads the same tables back through apriProg, apriParete and apriControTerra. Many
' writes try an UPDATE and, when it throws, add the column with ALTER TABLE and retry, so older
' files gain columns as they are written.
Imports System.Data.OleDb
Imports System.Data.SQLite
Imports it.anit.base

Module modIO
    ''' <summary>
    ''' Open connection to the per-user archive copy that apriConnUteCI sets up. salvaParArch looks
    ''' up and writes archived items through it, and salvaMateriale passes it to aggLamdaDmat.
    ''' Nothing in this module closes it.
    ''' </summary>
    Friend connUte As OleDbConnection
    ''' <summary>
    ''' Connection to DATI\norveza.mdb in the application folder, opened in place without a per-user
    ''' copy. Nothing in this module reads from it.
    ''' </summary>
    Friend connCI As OleDbConnection
    ''' <summary>
    ''' Path of the project file that is open or was last saved. While it is empty, salva asks for a
    ''' path first. apri sets it only after the chosen file has opened. Once it is set, each salva
    ''' writes to it without asking.
    ''' </summary>
    Friend sFile As String
    ''' <summary>
    ''' The steps must run in this order: both folder paths go into anitIO before any connection
    ''' string is built from them, and the SQLite connection comes before the two OleDb ones. Each
    ''' failure only shows a numbered message and carries on, so later steps may work with an unset
    ''' path or a closed connection.
    ''' </summary>
    Friend Sub impostaDBci()
        Dim psw As String = "<db-password>"
        Try
            ' Folder of the running executable. The DATI and PROG subfolders, which hold the
            ' shipped databases and the save template, are resolved from it.
            anitIO.percorsoAppl = My.Application.Info.DirectoryPath
        Catch ex As Exception
            MessageBox.Show("impostaDB 1 " & ex.Message)
        End Try
        Try
            ' Per-user folder under My Documents that holds the archive copy and the temporary
            ' file salva builds.
            anitIO.percorsoUte = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\NORVEZA"
        Catch ex As Exception
            MessageBox.Show("impostaDB 2 " & ex.Message)
        End Try
        anitIO.conn = New SQLiteConnection
        ' The connection string carries the SQLite Version and Password keywords and points at
        ' DATI\anit.db under the application folder. apriProg later queries its prov table through
        ' anitIO.conn.
        anitIO.conn.ConnectionString = "Data Source=" & anitIO.percorsoAppl & "\DATI\anit.db;Version=3;" & "Password=" & psw & ";"
        Try
            ' If Open fails, anitIO.conn stays closed and the message is the only sign of it.
            anitIO.conn.Open()
        Catch ex As Exception
            MessageBox.Show("impostaDB 3 " & ex.Message)
        End Try

        ' The archive is opened before connCI. Neither step depends on the SQLite connection
        ' having opened.
        apriConnUteCI()
        apriConnCI()
    End Sub
    ''' <summary>
    ''' Creates the per-user folder if needed, then copies the shipped norvezaU.mdb into it only
    ''' when no copy exists there, so an archive holding items saved earlier is not replaced. It
    ''' then opens connUte on that copy. Each failure is reported and the next step still runs.
    ''' </summary>
    Private Sub apriConnUteCI()
        'apertura di connUte. Se il database non esiste lo crea
        If Not My.Computer.FileSystem.DirectoryExists(anitIO.percorsoUte) Then
            Try
                ' CreateDirectory also creates any missing parent folders in the path.
                My.Computer.FileSystem.CreateDirectory(anitIO.percorsoUte)
            Catch ex As Exception
                MessageBox.Show("impostaDB 4 " & ex.Message)
            End Try
        End If
        If Not My.Computer.FileSystem.FileExists(anitIO.percorsoUte & "\norvezaU.mdb") Then
            Try
                ' This CopyFile overload does not overwrite; the FileExists check above ensures
                ' the target is absent.
                My.Computer.FileSystem.CopyFile(anitIO.percorsoAppl & "\DATI\norvezaU.mdb", anitIO.percorsoUte & "\norvezaU.mdb")
            Catch ex As Exception
                MessageBox.Show("apri connUte 1 " & ex.Message)
            End Try
        End If
        connUte = New OleDb.OleDbConnection()
        ' The Jet 4.0 OLE DB provider reads .mdb files and is available only to 32-bit processes.
        ' Every OleDb connection string in this module uses it.
        connUte.ConnectionString = "Provider=Microsoft.JET.OLEDB.4.0;Data Source=" & anitIO.percorsoUte & "\norvezaU.mdb;"
        Try
            connUte.Open()
        Catch ex As Exception
            ' connUte was assigned before Open, so after a failure later code gets a closed
            ' connection rather than Nothing.
            MessageBox.Show("apri connUte 2 " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the shipped DATI\norveza.mdb directly in the application folder. An Open failure is
    ''' reported and connCI is left closed.
    ''' </summary>
    Private Sub apriConnCI()
        connCI = New OleDb.OleDbConnection()
        connCI.ConnectionString = "Provider=Microsoft.JET.OLEDB.4.0;Data Source=" & anitIO.percorsoAppl & "\DATI\norveza.mdb;"
        Try
            connCI.Open()
        Catch ex As Exception
            MessageBox.Show("apri connCI " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Creates pareti with its full current column set. When the table already exists (the error
    ''' text contains "already exists"), it empties the table instead, so a call on a populated
    ''' database deletes every pareti row. Any other error is swallowed. It then calls
    ''' creaTabParetiMat, which treats paretiMat the same way, so one call prepares both tables.
    ''' </summary>
    Friend Sub creaTabPareti(ByRef cnn As OleDb.OleDbConnection)
        Dim s As String = "CREATE TABLE pareti ("
        s &= "IDpar INT DEFAULT 0,"
        s &= "cat varChar(6),"
        s &= "tipoDato TINYINT DEFAULT 0,"
        s &= "tipo INT DEFAULT 0,"
        s &= "indDB INT DEFAULT 0,"
        s &= "indSpess INT DEFAULT 0,"
        s &= "descr TEXT,"
        s &= "descrDett TEXT,"
        s &= "orient INT DEFAULT 0,"
        ' bSupE defaults to 4 here, the same value salvaParete writes into existing rows when it
        ' has to add this column to an older table.
        s &= "bSupE TINYINT DEFAULT 4,"
        s &= "bSupI TINYINT DEFAULT 0,"
        s &= "spess DOUBLE DEFAULT 0,"
        s &= "massaSup DOUBLE DEFAULT 0,"
        s &= "U DOUBLE DEFAULT 0,"
        s &= "indPte TINYINT DEFAULT 0,"
        s &= "areaTot DOUBLE DEFAULT 0,"
        s &= "chiInt DOUBLE DEFAULT 0,"
        s &= "chiEst DOUBLE DEFAULT 0,"
        s &= "indCol TINYINT DEFAULT 0,"
        s &= "alpha DOUBLE DEFAULT 0,"
        s &= "eps DOUBLE DEFAULT 0,"
        s &= "incl DOUBLE DEFAULT 0,"
        s &= "Rw DOUBLE DEFAULT 0,"
        s &= "Lnw DOUBLE DEFAULT 0,"
        s &= "datoAdd DOUBLE DEFAULT 0,"
        s &= "tipoMass TINYINT DEFAULT 0,"
        ' apriParete reads this column into cod for categories not ending in U. salvaParete writes
        ' no value into it.
        s &= "file varChar(255))"
        Dim cmd As New OleDb.OleDbCommand(s, cnn)
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            If ex.Message Like "*already exists*" Then
                ' The DELETE reuses cmd on cnn. An error here is not caught and reaches the
                ' caller.
                cmd.CommandText = "DELETE FROM pareti"
                cmd.ExecuteNonQuery()
            End If
        End Try
        ' Runs whatever the CREATE did, including after a swallowed error.
        creaTabParetiMat(cnn)
    End Sub
    ''' <summary>
    ''' Creates paretiMat, which holds one row per layer keyed by IDPar and nr. An existing table is
    ''' emptied as in creaTabPareti, and other errors are swallowed.
    ''' </summary>
    Friend Sub creaTabParetiMat(ByRef cnn As OleDb.OleDbConnection)
        Dim s As String = "CREATE TABLE paretiMat("
        s &= "IDPar int DEFAULT 0,"
        s &= "nr int DEFAULT 0,"
        s &= "IDmat int DEFAULT 0,"
        s &= "cat varchar(3),"
        s &= "descr text,"
        s &= "spess double DEFAULT 0,"
        s &= "lambda double DEFAULT 0,"
        s &= "rho double DEFAULT 0,"
        s &= "c double DEFAULT 0,"
        s &= "mu double DEFAULT 0,"
        s &= "epsInt double DEFAULT 0,"
        s &= "epsEst double DEFAULT 0,"
        s &= "vent tinyint DEFAULT 0,"
        s &= "areaVent double DEFAULT 0,"
        s &= "bUte tinyint DEFAULT 0)"
        Dim cmd As New OleDb.OleDbCommand(s, cnn)
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            If ex.Message Like "*already exists*" Then
                cmd.CommandText = "DELETE FROM paretiMat"
                cmd.ExecuteNonQuery()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Creates materiali. Every error is swallowed, including the one for an existing table, so a
    ''' call on a database that already has the table leaves its rows as they are. New rows get
    ''' azienda 'UTE' unless salvaMateriale sets it.
    ''' </summary>
    Friend Sub creaTabMateriali(ByRef cnn As OleDb.OleDbConnection)
        Dim s As String = "CREATE TABLE materiali("
        s &= "ID int DEFAULT 0,"
        s &= "cat varchar(3),"
        s &= "azienda VARCHAR(255) DEFAULT 'UTE',"
        s &= "descr varchar(255),"
        s &= "spess double DEFAULT 0,"
        s &= "rho double DEFAULT 0,"
        s &= "lambda double DEFAULT 0,"
        s &= "c double DEFAULT 0,"
        s &= "mu double DEFAULT 0,"
        s &= "lambdaD Double DEFAULT 0,"
        s &= "tipo Integer DEFAULT 0,"
        s &= "Tprog Double DEFAULT 0,"
        s &= "fT Double DEFAULT 0,"
        s &= "W100 Double DEFAULT 0,"
        s &= "URrif Double DEFAULT 0,"
        s &= "Wrif Double DEFAULT 0,"
        s &= "fw Double DEFAULT 0,"
        s &= "URprog Double DEFAULT 0,"
        s &= "rigDin Double DEFAULT 0,"
        s &= "tipoIso Byte DEFAULT 0)"
        Try
            Dim cmd As New OleDb.OleDbCommand(s, cnn)
            cmd.ExecuteNonQuery()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Creates controterra, one row per IDpar. Like creaTabMateriali it swallows every error, so an
    ''' existing table and its rows are kept.
    ''' </summary>
    Friend Sub creaTabControterra(ByRef cnn As OleDb.OleDbConnection)
        Dim s As String = "CREATE TABLE controterra ("
        s &= "IDpar INTEGER DEFAULT 0,"
        s &= "bVesp byte DEFAULT 0,"
        s &= "P DOUBLE DEFAULT 0,"
        s &= "z DOUBLE DEFAULT 0,"
        s &= "h DOUBLE DEFAULT 0,"
        s &= "spess DOUBLE DEFAULT 0,"
        s &= "area DOUBLE DEFAULT 0,"
        s &= "Upav DOUBLE DEFAULT 0,"
        s &= "tipoTerr byte DEFAULT 0,"
        s &= "lambda DOUBLE DEFAULT 0,"
        s &= "tipoScherm byte DEFAULT 0,"
        s &= "fw DOUBLE DEFAULT 0,"
        s &= "eps DOUBLE DEFAULT 0,"
        s &= "Vvent DOUBLE DEFAULT 0)"
        Dim cmd As New OleDb.OleDbCommand(s, cnn)
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception

        End Try
    End Sub

#Region "salva su file"
    ''' <summary>
    ''' Saves every wall of the project into the user archive; risp starts at 1, so the first
    ''' duplicate is asked through frmSalvaProgToArch.
    ''' </summary>
    Friend Function salvaArch() As Integer
        Dim risp As Integer = 1
        Dim p As Integer
        With frmMainThermophon
            .prbCalc.Visible = True
            ' Maximum equals the item count and Value runs from 1 to that count. With no items the
            ' loop does not run and 1 is returned.
            .prbCalc.Maximum = prog.pareti.Count
            .lblIDpon.Visible = True
            For p = 1 To prog.pareti.Count
                .prbCalc.Value = p
                ' Each call's answer becomes the next call's mode. salvaParArch asks through the
                ' dialog for modes 1 and -1 and through a Yes/No box for 0, and it overwrites
                ' without asking for any other value. For example, if the dialog returns 2 for the
                ' first duplicate, every later duplicate is overwritten silently.
                risp = salvaParArch(p, risp)
                ' -2 stops the loop, leaving the remaining items unsaved, and is returned to the
                ' caller. Any other negative answer only skips the current item.
                If risp = -2 Then Exit For
            Next

            ' Exit For lands here, so the progress controls are hidden after an early stop too.
            .prbCalc.Visible = False
            .lblIDpon.Visible = False
        End With

        Return risp
    End Function
    ''' <summary>
    ''' Writes the project into a fresh copy of PROG\progCI.mdb under the per-user folder, then
    ''' replaces the target file with that copy. The target is deleted only after salvaProg has
    ''' returned and the connection is closed, so an exception while writing leaves the previous
    ''' file as it was.
    ''' </summary>
    Friend Sub salva()
        ' An empty sFile means the project has no file yet. The dialog result is not checked,
        ' because a cancelled dialog leaves FileName empty and the next check exits.
        If sFile = "" Then
            Dim dlg As New SaveFileDialog()
            dlg.Filter = "File Norveza (*.ci)|*.ci"
            dlg.ShowDialog(frmMainThermophon)

            sFile = dlg.FileName
            If sFile = "" Then Exit Sub

        End If

        Application.UseWaitCursor = True
        ' The project is first built in a temporary database in the per-user folder, so Jet does
        ' not work on the target file while it is being written.
        Dim f As String = anitIO.percorsoUte & "\temp.ci"
        If My.Computer.FileSystem.FileExists(f) Then
            Try
                My.Computer.FileSystem.DeleteFile(f)
            Catch ex As Exception
                ' If the previous temporary file cannot be deleted, the decimal digits of
                ' Now.ToBinary are appended to the name to get another path.
                f &= Now.ToBinary
            End Try
        End If
        Try
            ' The template supplies the tables that salvaProg writes into. A failed copy is only
            ' reported.
            My.Computer.FileSystem.CopyFile(anitIO.percorsoAppl & "\PROG\progCI.mdb", f)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Salva", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Dim cnn As New OleDb.OleDbConnection()
        cnn.ConnectionString = "Provider=Microsoft.JET.OLEDB.4.0;Data Source=" & f & ";"
        cnn.Open()

        With frmMainThermophon
            ' The window title shows the target path.
            .Text = "THERMOPHON - " & sFile
            .prbCalc.Visible = True
            .lblIDpon.Visible = True
            salvaProg(cnn)
            .prbCalc.Visible = False
            .lblIDpon.Visible = False
        End With

        ' The connection is closed and disposed before the copy, so it no longer holds the
        ' temporary file open.
        cnn.Close()
        cnn.Dispose()
        Try
            ' The target is deleted first because this CopyFile overload does not overwrite. A
            ' failure here returns early and leaves the temporary file in place.
            If My.Computer.FileSystem.FileExists(sFile) Then My.Computer.FileSystem.DeleteFile(sFile)
            My.Computer.FileSystem.CopyFile(f, sFile)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Salva", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        Try
            ' A temporary file that cannot be deleted is left behind. The next salva deletes it or
            ' switches to another name.
            My.Computer.FileSystem.DeleteFile(f)
        Catch ex As Exception
        End Try
        Application.UseWaitCursor = False
        MsgBox("Salvataggio effettuato")

    End Sub
    ''' <summary>
    ''' Fills a database copied from the template in this order: the single prog row, the project's
    ''' own condInt row with IDpar 0, the single anagr row, then for each item of prog.pareti its
    ''' pareti, paretiMat and controterra rows plus a condInt row under the same IDpar. Where an
    ''' UPDATE fails, the code adds the column and retries; if that ALTER or the retry fails too,
    ''' the exception reaches the caller. condInt and pareti are not emptied here, since salva
    ''' passes a fresh template copy.
    ''' </summary>
    Friend Sub salvaProg(ByRef cnn As OleDb.OleDbConnection)
        ' prog holds a single row, so it is emptied first and the INSERT below leaves exactly one
        ' row. A failure here is only reported.
        Dim cmd As New OleDb.OleDbCommand("DELETE FROM prog", cnn)
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        With prog.clima
            ' alt is written with ToString, and apriProg reads it back with CInt, so a fractional
            ' alt comes back rounded to a whole number.
            cmd.CommandText = "INSERT INTO prog (descr, IDcom, alt) VALUES('" & anitUtil.Apo2(prog.descr) & "'," & .IDcomune & "," & anitUtil.VirgPunto(.alt.ToString) & ")"
            cmd.ExecuteNonQuery()
            Try
                ' The UPDATE has no WHERE because prog holds a single row. Any exception is taken
                ' to mean that sigla and siglaRif are missing: both columns are added and the
                ' UPDATE runs again.
                cmd.CommandText = "UPDATE prog SET sigla='" & Replace(.sigla, "'", "''") & "', siglaRif='" & Replace(.siglaRif, "'", "''") & "'"
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                cmd.CommandText = "ALTER TABLE prog ADD sigla VARCHAR(2)"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "ALTER TABLE prog ADD siglaRif VARCHAR(2)"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "UPDATE prog SET sigla='" & Replace(.sigla, "'", "''") & "', siglaRif='" & Replace(.siglaRif, "'", "''") & "'"
                cmd.ExecuteNonQuery()
            End Try
            Try
                ' If the prog table lacks indNorma, the column is added with default 1 and then
                ' the real value is written.
                cmd.CommandText = "UPDATE prog SET indNorma=" & .indNorma
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                cmd.CommandText = "ALTER TABLE prog ADD indNorma TINYINT DEFAULT 1"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "UPDATE prog SET indNorma=" & .indNorma
                cmd.ExecuteNonQuery()
            End Try
            Try
                cmd.CommandText = "UPDATE prog SET indGG=" & .indGG
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                cmd.CommandText = "ALTER TABLE prog ADD indGG TINYINT DEFAULT 0"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "UPDATE prog SET indGG=" & .indGG
                cmd.ExecuteNonQuery()
            End Try
        End With

        Try
            With prog.condInt
                ' Project-wide conditions are stored under IDpar 0 with bDefault 0, and apriProg
                ' routes that row back to prog.condInt. The insert sits in a Try with an empty
                ' Catch, so a failure leaves no IDpar 0 row, and on loading prog.condInt keeps
                ' what a new clsProgInvolucro gives it.
                cmd.CommandText = "INSERT INTO condInt (IDpar, bDefault, tipoCondInt, indClass, Tint, PhiI, prodVap, vol, nCost, ricAria, ricAria0, ricAria1) VALUES (0,0," & .tipoCalcSup & "," & .indClass & "," & anitUtil.VirgPunto(.Tint.ToString) & "," & anitUtil.VirgPunto(.PhiI.ToString) & "," & anitUtil.VirgPunto(.G.ToString) & "," & anitUtil.VirgPunto(.vol.ToString) & "," & .nConst & "," & anitUtil.VirgPunto(.ricAria.ToString) & "," & anitUtil.VirgPunto(.ricAria0.ToString) & "," & anitUtil.VirgPunto(.ricAria1.ToString) & ")"
                cmd.ExecuteNonQuery()
            End With
        Catch
        End Try

        'anagrafica
        cmd.CommandText = "DELETE FROM anagr"
        ' anagr also holds a single row. A failing DELETE is ignored.
        Try
            cmd.ExecuteNonQuery()
        Catch
        End Try
        With prog.anagr
            ' Each of the six text fields goes through anitUtil.Apo2 and is quoted.
            cmd.CommandText = "INSERT INTO anagr (committente, indirizzo, telefono, email, esecutore, commento) VALUES ('" & anitUtil.Apo2(.committente) & "', '" & anitUtil.Apo2(.indirizzo) & "', '" & anitUtil.Apo2(.telefono) & "', '" & anitUtil.Apo2(.email) & "', '" & anitUtil.Apo2(.esecutore) & "', '" & anitUtil.Apo2(.commento) & "')"
            cmd.ExecuteNonQuery()
        End With

        '***THERMO
        Dim pa As clsParete
        Dim IDpar As Integer = 0
        With frmMainThermophon.prbCalc
            .Maximum = prog.pareti.Count
            For Each pa In prog.pareti
                ' IDpar is the wall's 1-based position in prog.pareti, written in every table;
                ' apriProg maps IDpar back to index IDpar-1, so the numbers must stay contiguous
                ' and in list order.
                IDpar += 1
                .Value = IDpar
                ' The label reads, for example, "Struttura 3 su 10" for the third of ten items.
                frmMainThermophon.lblIDpon.Text = "Struttura " & IDpar & " su " & prog.pareti.Count
                ' Writes the pareti row and, inside salvaParete, the paretiMat and controterra
                ' rows for this IDpar.
                salvaParete(cnn, pa, IDpar)

                With pa.condSup
                    ' The item's own conditions are stored under the same IDpar, and apriProg
                    ' finds the item again at index IDpar-1.
                    cmd.CommandText = "INSERT INTO condInt (IDpar, bDefault, tipoCondInt, indClass, Tint, PhiI, prodVap, vol, nCost, ricAria, ricAria0, ricAria1) VALUES (" & IDpar & "," & .bDefault & "," & .tipoCalcSup & "," & .indClass & "," & anitUtil.VirgPunto(.Tint.ToString) & "," & anitUtil.VirgPunto(.PhiI.ToString) & "," & anitUtil.VirgPunto(.G.ToString) & "," & anitUtil.VirgPunto(.vol.ToString) & "," & .nConst & "," & anitUtil.VirgPunto(.ricAria.ToString) & "," & anitUtil.VirgPunto(.ricAria0.ToString) & "," & anitUtil.VirgPunto(.ricAria1.ToString) & ")"
                    cmd.ExecuteNonQuery()
                    Try
                        ' The first failure adds tipoAmbNrisc and btr and sets them to 0 and 1 in
                        ' every row, which fills the rows written earlier in this call. This row
                        ' then gets its own values. Later items find the columns and skip the
                        ' Catch.
                        cmd.CommandText = "UPDATE condInt SET tipoAmbNrisc=" & .tipoAmbNrisc & ", btr=" & anitUtil.VirgPunto(.btr.ToString) & " WHERE IDpar=" & IDpar
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        cmd.CommandText = "ALTER TABLE condInt ADD tipoAmbNrisc TINYINT DEFAULT (0)"
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = "ALTER TABLE condInt ADD btr DOUBLE DEFAULT (1)"
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = "UPDATE condInt SET tipoAmbNrisc=0, btr=1"
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = "UPDATE condInt SET tipoAmbNrisc=" & .tipoAmbNrisc & ", btr=" & anitUtil.VirgPunto(.btr.ToString) & " WHERE IDpar=" & IDpar
                        cmd.ExecuteNonQuery()
                    End Try
                End With


                ' DoEvents lets the progress bar and label repaint during the loop. It also lets
                ' other queued window messages run while the save is in progress.
                My.Application.DoEvents()
            Next
        End With
    End Sub
    ''' <summary>
    ''' Writes item IDprog (its 1-based position in prog.pareti) into the archive on connUte and
    ''' returns the answer that becomes the next call's bProg. A duplicate is found by matching
    ''' descr, not IDpar. Mode 1 or -1 asks through frmSalvaProgToArch, mode 0 asks Yes/No, and any
    ''' other value overwrites without asking.
    ''' </summary>
    Friend Function salvaParArch(ByVal IDprog As Integer, ByVal bProg As Integer) As Integer
        Dim R As Integer = bProg
        Dim par As clsParete
        par = prog.pareti(IDprog - 1)

        ' The description goes through Apo2 and then Trim before it is placed in the quoted WHERE
        ' text.
        Dim cmd As New OleDb.OleDbCommand("SELECT * FROM pareti WHERE descr = '" & Trim(anitUtil.Apo2(par.descr)) & "'", connUte)
        Dim rs As OleDb.OleDbDataReader

        Try
            rs = cmd.ExecuteReader
        Catch ex As Exception
            ' A failing SELECT is taken to mean that pareti is missing. creaTabPareti creates it
            ' together with paretiMat, and the same query then runs again without a Catch.
            creaTabPareti(connUte)
            rs = cmd.ExecuteReader
        End Try
        Dim IDpar As Integer
        If rs.HasRows Then
            ' With mode 1 or -1 the dialog decides, and its R replaces the mode. A negative R
            ' closes the reader and returns at once, so this item is not written. -2 then ends
            ' salvaArch's loop, while -1 makes the next duplicate ask again.
            If bProg = 1 Or bProg = -1 Then
                With frmSalvaProgToArch
                    .lblSalva.Text = "Elemento " & par.descr & " già presente. Sovrascrivere?"
                    .ShowDialog()
                    R = frmSalvaProgToArch.R
                    .Close()
                    .Dispose()
                End With
                If R < 0 Then
                    rs.Close()
                    Return R
                End If
            ElseIf bProg = 0 Then
                Dim Rdlg As System.Windows.Forms.DialogResult
                Rdlg = MessageBox.Show("Elemento " & par.descr & " già presente, sovrascrivere?", "Salva", MessageBoxButtons.YesNo)
                If Rdlg = Windows.Forms.DialogResult.No Then
                    rs.Close()
                    Return 0
                Else
                    R = 1
                End If
            End If
            ' The first matching row's IDpar is kept, so the overwritten item keeps its number.
            ' Only its pareti row is deleted here; salvaParMat and salvaControTerra delete the old
            ' paretiMat and controterra rows for that IDpar before writing new ones.
            rs.Read()
            IDpar = rs.Item("IDpar")
            rs.Close()
            cmd.CommandText = "DELETE FROM pareti WHERE IDpar = " & IDpar
            cmd.ExecuteNonQuery()
        Else
            rs.Close()
            ' A new item gets one more than the highest stored number: with IDpar values 1, 2 and
            ' 5 stored, it gets 6. On an empty table MAX returns DBNull, CInt throws, and the
            ' Catch sets 1.
            cmd.CommandText = "SELECT MAX(IDpar) FROM pareti"
            Try
                IDpar = CInt(cmd.ExecuteScalar) + 1
            Catch ex As Exception
                IDpar = 1
            End Try
            ' After a new item, mode 0 becomes 1, so the next duplicate is asked through the
            ' dialog.
            If bProg = 0 Then R = 1
        End If
        ' Writes the item and its child rows into the archive under IDpar.
        salvaParete(connUte, par, IDpar)


        Return R
    End Function
    ''' <summary>
    ''' Inserts one materiali row under ID and cat, then fills the later columns with UPDATEs
    ''' filtered by ID and cat, adding any missing column on the way. C is divided by
    ''' anitUtil.CalToJ before it is stored, and apriMateriale multiplies by the same constant, so a
    ''' save followed by a load returns the original C. A missing table, recognised by the Italian
    ''' Jet message, is created and the INSERT retried. Any other INSERT error is swallowed and the
    ''' UPDATEs still run.
    ''' </summary>
    Friend Sub salvaMateriale(ByRef cnn As OleDbConnection, ByRef mat As it.anit.base.clsMateriale, ByVal ID As Integer)
        Dim cmd As New OleDb.OleDbCommand("", cnn)
        ' cat is escaped once here and reused in every WHERE below.
        Dim catSql As String = Replace(mat.cat, "'", "''")

        With mat

            Try
                cmd.CommandText = "INSERT INTO materiali (ID,cat,descr,spess,rho,lambda,mu,C) VALUES (" & ID & ",'" & catSql & "', '" & anitUtil.Apo2(.descr) & "'," & anitUtil.VirgPunto(.spess.ToString) & "," & anitUtil.VirgPunto(.rho.ToString) & "," & anitUtil.VirgPunto(.lambda.ToString) & "," & anitUtil.VirgPunto(.mu.ToString) & "," & anitUtil.VirgPunto((.C / it.anit.base.anitUtil.CalToJ).ToString) & ")"
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                If ex.Message Like "*non è in grado di trovare la tabella*" Then
                    creaTabMateriali(cnn)
                    cmd.CommandText = "INSERT INTO materiali (ID,cat,descr,spess,rho,lambda,mu,C) VALUES (" & ID & ",'" & catSql & "', '" & anitUtil.Apo2(.descr) & "'," & anitUtil.VirgPunto(.spess.ToString) & "," & anitUtil.VirgPunto(.rho.ToString) & "," & anitUtil.VirgPunto(.lambda.ToString) & "," & anitUtil.VirgPunto(.mu.ToString) & "," & anitUtil.VirgPunto((.C / it.anit.base.anitUtil.CalToJ).ToString) & ")"
                    cmd.ExecuteNonQuery()
                End If
            End Try
            ' azienda is written only when set; otherwise the row keeps the column default 'UTE'.
            If .azienda <> "" Then
                Try
                    cmd.CommandText = "UPDATE materiali SET azienda='" & anitUtil.Apo2(.azienda) & "' WHERE ID=" & ID & " AND cat='" & catSql & "'"
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    cmd.CommandText = "ALTER TABLE materiali ADD azienda VARCHAR(255) DEFAULT 'UTE'"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "UPDATE materiali SET azienda='UTE' WHERE ID=" & ID & " AND cat='" & catSql & "'"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "UPDATE materiali SET azienda='" & anitUtil.Apo2(.azienda) & "' WHERE ID=" & ID & " AND cat='" & catSql & "'"
                    cmd.ExecuteNonQuery()
                End Try
            End If

            ' The convLambda values are written in two UPDATEs. When either fails, aggLamdaDmat
            ' runs on connUte to add the columns, and the UPDATE is retried without a Catch.
            With .convLambda

                Try
                    cmd.CommandText = "UPDATE materiali SET lambdaD=" & anitUtil.VirgPunto(.lambdaD.ToString) & ",tipo=" & .tipo & ",Tprog=" & anitUtil.VirgPunto(.Tprog.ToString) & ",fT=" & anitUtil.VirgPunto(.fT.ToString) & " WHERE ID=" & ID & " AND cat='" & catSql & "'"
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    ' aggLamdaDmat adds the missing columns and sets them to 0 where they are empty.
                    aggLamdaDmat(connUte)
                    cmd.CommandText = "UPDATE materiali SET lambdaD=" & anitUtil.VirgPunto(.lambdaD.ToString) & ",tipo=" & .tipo & ",Tprog=" & anitUtil.VirgPunto(.Tprog.ToString) & ",fT=" & anitUtil.VirgPunto(.fT.ToString) & " WHERE ID=" & ID & " AND cat='" & catSql & "'"
                    cmd.ExecuteNonQuery()
                End Try

                Try
                    cmd.CommandText = "UPDATE materiali SET W100=" & anitUtil.VirgPunto(.w100.ToString) & ", URrif=" & anitUtil.VirgPunto(.urRif.ToString) & ", Wrif=" & anitUtil.VirgPunto(.wRif.ToString) & ", fw=" & anitUtil.VirgPunto(.fw.ToString) & ", URprog=" & anitUtil.VirgPunto(.urProg.ToString) & " WHERE ID=" & ID & " AND cat='" & catSql & "'"
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    aggLamdaDmat(connUte)
                    cmd.CommandText = "UPDATE materiali SET W100=" & anitUtil.VirgPunto(.w100.ToString) & ", URrif=" & anitUtil.VirgPunto(.urRif.ToString) & ", Wrif=" & anitUtil.VirgPunto(.wRif.ToString) & ", fw=" & anitUtil.VirgPunto(.fw.ToString) & ", URprog=" & anitUtil.VirgPunto(.urProg.ToString) & " WHERE ID=" & ID & " AND cat='" & catSql & "'"
                    cmd.ExecuteNonQuery()
                End Try

            End With

            ' rigDin and tipoIso are written only for category "ISO". Rows of other categories
            ' keep the column default of 0.
            If mat.cat = "ISO" Then
                Try
                    cmd.CommandText = "UPDATE materiali SET rigDin=" & anitUtil.VirgPunto(mat.rigDin.ToString) & " WHERE ID=" & ID & " AND cat='" & catSql & "'"
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    cmd.CommandText = "ALTER TABLE materiali ADD rigDin DOUBLE DEFAULT 0"
                    cmd.ExecuteNonQuery()
                    ' The column is added, every existing row is set to 0, and then this row gets
                    ' its value.
                    cmd.CommandText = "UPDATE materiali SET rigDin=0"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "UPDATE materiali SET rigDin=" & anitUtil.VirgPunto(mat.rigDin.ToString) & " WHERE ID=" & ID & " AND cat='" & catSql & "'"
                    cmd.ExecuteNonQuery()
                End Try

                Try
                    cmd.CommandText = "UPDATE materiali SET tipoIso=" & mat.tipoIso & " WHERE ID=" & ID & " AND cat='" & catSql & "'"
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    cmd.CommandText = "ALTER TABLE materiali ADD tipoIso Byte DEFAULT 0"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "UPDATE materiali SET tipoIso=0"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "UPDATE materiali SET tipoIso=" & mat.tipoIso & " WHERE ID=" & ID & " AND cat='" & catSql & "'"
                    cmd.ExecuteNonQuery()
                End Try
            End If

        End With

    End Sub
    ''' <summary>
    ''' Adds to materiali the columns that salvaMateriale's convLambda UPDATEs need. Each ALTER has
    ''' its own Try, so a column that already exists does not stop the rest. Running the routine
    ''' again on an up-to-date table changes nothing except rows whose columns are NULL.
    ''' </summary>
    Friend Sub aggLamdaDmat(ByRef cnn As OleDb.OleDbConnection)
        Dim cmd As New OleDb.OleDbCommand("", cnn)
        cmd.CommandText = "ALTER TABLE materiali ADD lambdaD Double DEFAULT 0"
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        cmd.CommandText = "ALTER TABLE materiali ADD tipo Integer DEFAULT 0"
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        cmd.CommandText = "ALTER TABLE materiali ADD Tprog Double DEFAULT 0"
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        cmd.CommandText = "ALTER TABLE materiali ADD fT Double DEFAULT 0"
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        ' This ALTER adds all five columns in one statement. If it fails for any reason, including
        ' a column that already exists, the single-column ALTERs that follow add whichever columns
        ' are still missing.
        cmd.CommandText = "ALTER TABLE materiali ADD W100 Double DEFAULT 0, URrif Double DEFAULT 0, Wrif Double DEFAULT 0, fw Double DEFAULT 0, URprog Double DEFAULT 0"
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try

        cmd.CommandText = "ALTER TABLE materiali ADD W100 Double DEFAULT 0"
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        cmd.CommandText = "ALTER TABLE materiali ADD URrif Double DEFAULT 0"
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        cmd.CommandText = "ALTER TABLE materiali ADD Wrif Double DEFAULT 0"
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        cmd.CommandText = "ALTER TABLE materiali ADD fw Double DEFAULT 0"
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        cmd.CommandText = "ALTER TABLE materiali ADD URprog Double DEFAULT 0"
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        ' Runs after the ALTERs in every case and sets these columns to 0 only in the rows a new
        ' column left empty, so the values already stored stay.
        cmd.CommandText = "UPDATE materiali SET lambdaD=0, tipo=0, Tprog=0, fT=0 WHERE lambdaD IS NULL"
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        ' The same backfill applies to the five later columns, keyed on W100 being NULL.
        cmd.CommandText = "UPDATE materiali SET W100=0, URrif=0, Wrif=0, fw=0, URprog=0 WHERE W100 IS NULL"
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one pareti row for IDpar, then sets further columns one UPDATE at a time, most of
    ''' them adding the column first if the table lacks it. Last, it writes the layers and the
    ''' controterra row under the same IDpar. No other pareti row may carry this IDpar, because
    ''' every UPDATE filters on IDpar and such a row would receive the same values. salva writes
    ''' into a fresh file, and salvaParArch deletes the old row first.
    ''' </summary>
    Friend Sub salvaParete(ByRef cnn As OleDbConnection, ByRef pa As clsParete, ByVal IDpar As Integer)
        Dim cmd As New OleDb.OleDbCommand("", cnn)

        With pa
            Try
                cmd.CommandText = "INSERT INTO pareti (IDpar,tipoDato,descr,orient,spess,massaSup,U,indPte,areaTot,chiInt,chiEst,indCol,alpha,eps) VALUES (" & IDpar & "," & .tipoDato & ",'" & anitUtil.Apo2(.descr) & "'," & .orient & "," & anitUtil.VirgPunto(.spess.ToString) & "," & anitUtil.VirgPunto(.massaSup.ToString) & "," & anitUtil.VirgPunto(.U.ToString) & "," & .indPte & "," & anitUtil.VirgPunto(.areaTot.ToString) & "," & anitUtil.VirgPunto(.chiInt.ToString) & "," & anitUtil.VirgPunto(.chiEst.ToString) & "," & .indCol & "," & anitUtil.VirgPunto(.alpha.ToString) & "," & anitUtil.VirgPunto(.eps.ToString) & ")"
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                ' A missing table is created by creaTabPareti, which also creates paretiMat, and
                ' the INSERT is retried. Any other INSERT error is swallowed and the UPDATEs below
                ' still run.
                If ex.Message Like "*non è in grado di trovare la tabella*" Then
                    creaTabPareti(cnn)
                    cmd.CommandText = "INSERT INTO pareti (IDpar,tipoDato,descr,orient,spess,massaSup,U,indPte,areaTot,chiInt,chiEst,indCol,alpha,eps) VALUES (" & IDpar & "," & .tipoDato & ",'" & anitUtil.Apo2(.descr) & "'," & .orient & "," & anitUtil.VirgPunto(.spess.ToString) & "," & anitUtil.VirgPunto(.massaSup.ToString) & "," & anitUtil.VirgPunto(.U.ToString) & "," & .indPte & "," & anitUtil.VirgPunto(.areaTot.ToString) & "," & anitUtil.VirgPunto(.chiInt.ToString) & "," & anitUtil.VirgPunto(.chiEst.ToString) & "," & .indCol & "," & anitUtil.VirgPunto(.alpha.ToString) & "," & anitUtil.VirgPunto(.eps.ToString) & ")"
                    cmd.ExecuteNonQuery()
                End If
            End Try

            Try
                cmd.CommandText = "UPDATE pareti SET YieH=" & anitUtil.VirgPunto(.Yie.ToString) & ", YieC=" & anitUtil.VirgPunto(.YieEst.ToString) & " WHERE IDpar=" & IDpar
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                cmd.CommandText = "ALTER TABLE pareti ADD YieH DOUBLE DEFAULT 0"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "ALTER TABLE pareti ADD YieC DOUBLE DEFAULT 0"
                cmd.ExecuteNonQuery()
                ' Most columns below follow this pattern: add the column, set every row in the
                ' table to the default so older rows hold a value rather than NULL, then set this
                ' row.
                cmd.CommandText = "UPDATE pareti SET YieH=0, YieC=0"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "UPDATE pareti SET YieH=" & anitUtil.VirgPunto(.Yie.ToString) & ", YieC=" & anitUtil.VirgPunto(.YieEst.ToString) & " WHERE IDpar=" & IDpar
                cmd.ExecuteNonQuery()
            End Try
            Try
                cmd.CommandText = "UPDATE pareti SET bIrr=" & .bIrr & " WHERE IDpar=" & IDpar
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                ' bIrr is backfilled with 1, not 0 as for most columns here.
                cmd.CommandText = "ALTER TABLE pareti ADD bIrr TINYINT DEFAULT 1"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "UPDATE pareti SET bIrr=1"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "UPDATE pareti SET bIrr=" & .bIrr & " WHERE IDpar=" & IDpar
                cmd.ExecuteNonQuery()
            End Try
            Try
                cmd.CommandText = "UPDATE pareti SET bChius=" & .bChius & " WHERE IDpar=" & IDpar
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                cmd.CommandText = "ALTER TABLE pareti ADD bChius TINYINT DEFAULT 0"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "UPDATE pareti SET bChius=0"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "UPDATE pareti SET bChius=" & .bChius & " WHERE IDpar=" & IDpar
                cmd.ExecuteNonQuery()
            End Try
            Try
                cmd.CommandText = "UPDATE pareti SET bSupE=" & .bSupE & ", bSupI=" & .bSupI & " WHERE IDpar=" & IDpar
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                cmd.CommandText = "ALTER TABLE pareti ADD bSupE TINYINT DEFAULT 0"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "ALTER TABLE pareti ADD bSupI TINYINT DEFAULT 0"
                cmd.ExecuteNonQuery()
                ' Older rows get bSupE 4 and bSupI 0, the defaults creaTabPareti declares, not the
                ' 0 given in the ALTERs.
                cmd.CommandText = "UPDATE pareti SET bSupE=4, bSupI=0"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "UPDATE pareti SET bSupE=" & .bSupE & ", bSupI=" & .bSupI & " WHERE IDpar=" & IDpar
                cmd.ExecuteNonQuery()
            End Try
            ' There is no fallback here. indDB, indSpess and indCol are part of the creaTabPareti
            ' layout, and an error is not caught.
            cmd.CommandText = "UPDATE pareti SET indDB=" & .indDB & ", indSpess=" & .indSpess & ", indCol=" & .indCol & " WHERE IDpar=" & IDpar
            cmd.ExecuteNonQuery()

            ' The stored category is normalised: "Parete" becomes "TPU" and "Solaio" becomes
            ' "TSU". An empty category becomes "TPU" when orient is above 0 and "TSU" otherwise,
            ' so an empty category with orient 0 is saved as "TSU". Any other value is saved
            ' unchanged. Only catt changes; the checks further down still test the item's own cat.
            Dim catt As String = .cat
            Select Case catt
                Case "Parete"
                    catt = "TPU"
                Case "Solaio"
                    catt = "TSU"
                Case ""
                    If .orient > 0 Then
                        catt = "TPU"
                    Else
                        catt = "TSU"
                    End If
            End Select
            cmd.CommandText = "UPDATE pareti SET cat='" & Replace(catt, "'", "''") & "' WHERE IDpar=" & IDpar
            Try

                cmd.ExecuteNonQuery()
            Catch ex As Exception
                ' The column is added only when the message mentions "cat", but the final retry
                ' runs for any error and is not caught.
                If ex.Message Like "*cat*" Then
                    Try
                        Dim cmd1 As New OleDb.OleDbCommand("ALTER TABLE pareti ADD cat VARCHAR(6)", cnn)
                        cmd1.ExecuteNonQuery()
                        cmd1.CommandText = "UPDATE pareti SET cat=''"
                        cmd1.ExecuteNonQuery()
                    Catch
                    End Try
                End If
                cmd.ExecuteNonQuery()
            End Try
            ' descrDett is written only when it is not empty. On failure the column is added and
            ' the UPDATE retried, inside a Try whose errors are swallowed.
            If .descrDett <> "" Then

                cmd.CommandText = "UPDATE pareti SET descrDett='" & anitUtil.Apo2(.descrDett) & "' WHERE IDpar=" & IDpar
                Try

                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    Try
                        Dim cmd1 As New OleDb.OleDbCommand("ALTER TABLE pareti ADD descrDett TEXT", cnn)
                        cmd1.ExecuteNonQuery()
                        cmd1.CommandText = "UPDATE TABLE pareti SET descrDett=''"
                        cmd1.ExecuteNonQuery()
                        cmd.ExecuteNonQuery()
                    Catch
                    End Try
                End Try
            End If

            ' Rw and formRw are written only when Rw is not 0; otherwise the row keeps the column
            ' defaults.
            If .acu.Rw <> 0 Then
                Try

                    cmd.CommandText = "UPDATE pareti SET Rw = " & anitUtil.VirgPunto(.acu.Rw.ToString) & " WHERE IDpar=" & IDpar
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    Try
                        cmd.CommandText = "ALTER TABLE pareti ADD Rw DOUBLE DEFAULT 0"
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = "UPDATE pareti SET Rw = 0"
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = "UPDATE pareti SET Rw = " & anitUtil.VirgPunto(.acu.Rw.ToString) & " WHERE IDpar=" & IDpar
                        cmd.ExecuteNonQuery()
                    Catch
                    End Try
                End Try
                Try

                    cmd.CommandText = "UPDATE pareti SET formRw = " & .acu.formRw.ToString & " WHERE IDpar=" & IDpar
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    Try
                        cmd.CommandText = "ALTER TABLE pareti ADD formRw BYTE DEFAULT 0"
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = "UPDATE pareti SET formRw = 0"
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = "UPDATE pareti SET formRw = " & .acu.formRw.ToString & " WHERE IDpar=" & IDpar
                        cmd.ExecuteNonQuery()
                    Catch
                    End Try
                End Try
            End If
            ' Lnw is stored for categories "TSU" and "PU". apriParete reads it back for categories
            ' starting with "TS" or "P".
            If .cat = "TSU" Or .cat = "PU" Then
                cmd.CommandText = "UPDATE pareti SET Lnw=" & anitUtil.VirgPunto(.acu.Lnw.ToString) & " WHERE IDpar=" & IDpar
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    Try
                        Dim cmd1 = New OleDb.OleDbCommand("ALTER TABLE pareti ADD Lnw DOUBLE DEFAULT 0", cnn)
                        cmd1.ExecuteNonQuery()
                        cmd1.CommandText = "UPDATE pareti SET Lnw = 0"
                        cmd1.ExecuteNonQuery()
                        cmd.ExecuteNonQuery()
                    Catch
                    End Try
                End Try
            End If
            ' For "AMU" the Lnw column carries DeltaLw instead, and apriParete reads Lnw into
            ' DeltaLw for categories starting with "AM".
            If .cat = "AMU" Then
                cmd.CommandText = "UPDATE pareti SET Lnw=" & anitUtil.VirgPunto(.acu.DeltaLw.ToString) & " WHERE IDPar=" & IDpar
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    Try
                        Dim cmd1 = New OleDb.OleDbCommand("ALTER TABLE pareti ADD Lnw DOUBLE DEFAULT 0", cnn)
                        cmd1.ExecuteNonQuery()
                        cmd1.CommandText = "UPDATE pareti SET Lnw = 0"
                        cmd1.ExecuteNonQuery()
                        cmd.ExecuteNonQuery()
                    Catch
                    End Try
                End Try
            End If
            ' For categories starting with "A", datoAdd holds spessD(0) when that is above 0 and
            ' rigDin otherwise. apriParete loads datoAdd into both, so saving spessD(0) = 0.05
            ' reads back as rigDin = 0.05 and spessD(0) = 0.05.
            If .cat Like "A*" Then
                If .acu.spessD(0) > 0 Then
                    cmd.CommandText = "UPDATE pareti SET datoAdd=" & anitUtil.VirgPunto(.acu.spessD(0).ToString) & " WHERE IDpar=" & IDpar
                Else
                    cmd.CommandText = "UPDATE pareti SET datoAdd=" & anitUtil.VirgPunto(.acu.rigDin.ToString) & " WHERE IDpar=" & IDpar
                End If
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    Try
                        Dim cmd1 = New OleDb.OleDbCommand("ALTER TABLE pareti ADD datoAdd DOUBLE DEFAULT 0", cnn)
                        cmd1.ExecuteNonQuery()
                        cmd1.CommandText = "UPDATE pareti SET datoAdd = 0"
                        cmd1.ExecuteNonQuery()
                        cmd.ExecuteNonQuery()
                    Catch
                    End Try
                End Try

                Try
                    cmd.CommandText = "UPDATE pareti SET tipoMass=" & .acu.tipoMass & " WHERE IDpar=" & IDpar
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    Try
                        cmd.CommandText = "ALTER TABLE pareti ADD tipoMass TINYINT DEFAULT 0"
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = "UPDATE pareti SET tipoMass = 0"
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = "UPDATE pareti SET tipoMass=" & .acu.tipoMass & " WHERE IDpar=" & IDpar
                        cmd.ExecuteNonQuery()
                    Catch
                    End Try
                End Try

                Try
                    cmd.CommandText = "UPDATE pareti SET descrMatRes='" & anitUtil.Apo2(.acu.descrMatRes) & "' WHERE IDpar=" & IDpar
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    Try
                        cmd.CommandText = "ALTER TABLE pareti ADD descrMatRes TEXT"
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = "UPDATE pareti SET descrMatRes='" & anitUtil.Apo2(.acu.descrMatRes) & "' WHERE IDpar=" & IDpar
                        cmd.ExecuteNonQuery()
                    Catch
                    End Try
                End Try
            End If

        End With
        ' The child rows are written after the pareti row, under the same IDpar.
        salvaParMat(cnn, pa, IDpar)
        salvaControTerra(cnn, pa.condSup.controTerra, IDpar)
    End Sub
    ''' <summary>
    ''' Replaces the layer rows of IDpar. The old rows are deleted, then each item of pa.materiali
    ''' is inserted with nr counting 1, 2, 3 in list order, which apriParete restores with ORDER BY
    ''' nr. C is stored here without the CalToJ division that salvaMateriale applies, and apriParete
    ''' reads it back unchanged.
    ''' </summary>
    Friend Sub salvaParMat(ByRef cnn As OleDbConnection, ByRef pa As clsParete, ByVal IDpar As Integer)
        Dim cmd As New OleDb.OleDbCommand("DELETE FROM paretiMat WHERE IDpar=" & IDpar, cnn)
        ' This DELETE is not in a Try, so if paretiMat is missing the exception reaches the
        ' caller.
        cmd.ExecuteNonQuery()
        Dim mat As clsMateriale
        Dim nr As Integer
        For Each mat In pa.materiali
            nr += 1
            With mat
                cmd.CommandText = "INSERT INTO paretiMat (IDpar,nr,cat,descr,spess,lambda,rho,C,mu,vent,epsInt,epsEst,bUte) VALUES (" & IDpar & "," & nr & ",'" & Replace(.cat, "'", "''") & "','" & anitUtil.Apo2(.descr) & "'," & anitUtil.VirgPunto(.spess.ToString) & "," & anitUtil.VirgPunto(.lambda.ToString) & "," & anitUtil.VirgPunto(.rho.ToString) & "," & anitUtil.VirgPunto(.C.ToString) & "," & anitUtil.VirgPunto(.mu.ToString) & "," & .vent & "," & anitUtil.VirgPunto(.epsInt.ToString) & "," & anitUtil.VirgPunto(.epsEst.ToString) & "," & .bUte & ")"
                cmd.ExecuteNonQuery()
                Try
                    ' These UPDATEs are keyed by IDpar and nr, which the INSERT has just written.
                    ' After the DELETE above, each of them reaches only this layer.
                    cmd.CommandText = "UPDATE paretiMat SET areavent = " & anitUtil.VirgPunto(mat.areaVent.ToString) & " WHERE IDpar = " & IDpar & " AND nr=" & nr
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    cmd.CommandText = "ALTER TABLE paretiMat ADD areaVent DOUBLE DEFAULT 0"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "UPDATE paretiMat SET areavent = 0"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "UPDATE paretiMat SET areavent = " & anitUtil.VirgPunto(mat.areaVent.ToString) & " WHERE IDpar = " & IDpar & " AND nr=" & nr
                    cmd.ExecuteNonQuery()
                End Try
                Try
                    cmd.CommandText = "UPDATE paretiMat SET IDmat = " & mat.ID & " WHERE IDpar = " & IDpar & " AND nr=" & nr
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    cmd.CommandText = "ALTER TABLE paretiMat ADD IDmat INT DEFAULT 0"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "UPDATE paretiMat SET IDmat = 0"
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = "UPDATE paretiMat SET IDmat = " & mat.ID & " WHERE IDpar = " & IDpar & " AND nr=" & nr
                    cmd.ExecuteNonQuery()
                End Try

                ' rigDin2 is written only when it is above 0; otherwise the row keeps the column
                ' default.
                If mat.rigDin2 > 0 Then
                    Try
                        cmd.CommandText = "UPDATE paretiMat SET rigDin2 = " & anitUtil.VirgPunto(mat.rigDin2.ToString) & " WHERE IDpar = " & IDpar & " AND nr=" & nr
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        cmd.CommandText = "ALTER TABLE paretiMat ADD rigDin2 DOUBLE DEFAULT 0"
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = "UPDATE paretiMat SET rigDin2 = 0"
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = "UPDATE paretiMat SET rigDin2 = " & anitUtil.VirgPunto(mat.rigDin2.ToString) & " WHERE IDpar = " & IDpar & " AND nr=" & nr
                        cmd.ExecuteNonQuery()
                    End Try

                End If


            End With
        Next
    End Sub
    ''' <summary>
    ''' Replaces the controterra row of ID. The old row is deleted; if the table is missing (Italian
    ''' Jet message), it is created and the DELETE runs again. On any error the INSERT calls
    ''' creaTabControterra, which ignores an existing table, and retries. The final UPDATE has no
    ''' fallback, so its four columns must exist.
    ''' </summary>
    Friend Sub salvaControTerra(ByRef cnn As OleDbConnection, ByRef ct As clsControTerra, ByVal ID As Integer)
        Dim cmd As New OleDb.OleDbCommand("", cnn)
        cmd.CommandText = "DELETE FROM controterra WHERE IDpar=" & ID
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            If ex.Message Like "*non è in grado di trovare la tabella*" Then
                creaTabControterra(cnn)
                cmd.ExecuteNonQuery()
            End If
        End Try
        With ct
            Try
                cmd.CommandText = "INSERT INTO controterra (IDpar,bVesp,P,z,h,spess,area,Upav,tipoTerr,lambda) VALUES (" & ID & "," & .bVesp & "," & anitUtil.VirgPunto(.P.ToString) & "," & anitUtil.VirgPunto(.z.ToString) & "," & anitUtil.VirgPunto(.h.ToString) & "," & anitUtil.VirgPunto(.spess.ToString) & "," & anitUtil.VirgPunto(.area.ToString) & "," & anitUtil.VirgPunto(.Upav.ToString) & "," & .tipoTerr & "," & anitUtil.VirgPunto(.lambda.ToString) & ")"
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                creaTabControterra(cnn)
                cmd.CommandText = "INSERT INTO controterra (IDpar,bVesp,P,z,h,spess,area,Upav,tipoTerr,lambda) VALUES (" & ID & "," & .bVesp & "," & anitUtil.VirgPunto(.P.ToString) & "," & anitUtil.VirgPunto(.z.ToString) & "," & anitUtil.VirgPunto(.h.ToString) & "," & anitUtil.VirgPunto(.spess.ToString) & "," & anitUtil.VirgPunto(.area.ToString) & "," & anitUtil.VirgPunto(.Upav.ToString) & "," & .tipoTerr & "," & anitUtil.VirgPunto(.lambda.ToString) & ")"
                cmd.ExecuteNonQuery()
            End Try
            cmd.CommandText = "UPDATE controterra SET tipoScherm=" & .tipoScherm & ", fw=" & anitUtil.VirgPunto(.fw.ToString) & ", eps=" & anitUtil.VirgPunto(.eps.ToString) & ", Vvent=" & anitUtil.VirgPunto(.vVent.ToString) & " WHERE IDpar=" & ID
            cmd.ExecuteNonQuery()
        End With
    End Sub
#End Region

#Region "Apri"
    ''' <summary>
    ''' Lets the user pick a .ci file, opens it with Jet, and replaces the current project with its
    ''' contents through apriProg.
    ''' </summary>
    Friend Sub apri()
        Dim ofd As New OpenFileDialog
        ofd.Filter = "File Norveza (*.ci)|*.ci"
        Dim R As DialogResult = ofd.ShowDialog(frmMainThermophon)
        ' Only Cancel ends here; any other result goes on to open ofd.FileName.
        If R = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        Dim cnn As New OleDb.OleDbConnection
        cnn.ConnectionString = "Provider=Microsoft.JET.OLEDB.4.0;Data Source=" & ofd.FileName & ";"
        ' A file that cannot be opened is reported, and the current project and its file name stay.
        Try
            cnn.Open()
        Catch ex As Exception
            MessageBox.Show("Impossibile aprire il file " & ofd.FileName & ": " & ex.Message, "Apri")
            Exit Sub
        End Try
        ' sFile changes only after the file has opened, so a later save writes back to the opened
        ' file.
        sFile = ofd.FileName
        Application.UseWaitCursor = True
        ' apriProg replaces the global prog. A read error inside it ends the load early without a
        ' message.
        apriProg(cnn)

        ' The connection is closed after loading, so the file is not held open while the project
        ' is edited.
        cnn.Close()
        cnn.Dispose()
        frmMainThermophon.Text = "THERMOPHON - " & sFile
        Application.UseWaitCursor = False
    End Sub
    ''' <summary>
    ''' Rebuilds prog from cnn in a fixed order: the prog row, anagr, the pareti rows in IDpar order
    ''' (each with its layers and controterra data through apriParete), then condInt, and finally
    ''' the per-item calculations. condInt must come after the list exists because it addresses
    ''' items by IDpar-1. A read that fails ends the routine early and leaves prog only partly
    ''' filled.
    ''' </summary>
    Friend Sub apriProg(ByRef cnn As OleDb.OleDbConnection)

        ' The current project is replaced before anything is read, so even a file without a prog
        ' table leaves a new, empty clsProgInvolucro in place.
        prog = New clsProgInvolucro
        Dim cmd As New OleDb.OleDbCommand("SELECT * FROM prog", cnn)
        Dim rs As OleDb.OleDbDataReader
        Try
            rs = cmd.ExecuteReader
        Catch ex As Exception
            Exit Sub
        End Try


        ' The result of Read is not checked; the single prog row that salvaProg writes is the one
        ' used.
        rs.Read()
        Try
            prog.descr = rs.Item("descr").ToString
        Catch ex As Exception
        End Try

        With prog.clima
            Dim cmdSigla As SQLiteCommand
            ' For files without sigla and siglaRif, sigla is looked up in the SQLite prov table
            ' from the row's IDprov, which needs anitIO.conn open. siglaRif stays unset.
            Try
                .sigla = rs.Item("sigla").ToString
                .siglaRif = rs.Item("siglaRif").ToString
            Catch ex As Exception
                Dim IDprov As Integer
                IDprov = rs.Item("IDprov")
                cmdSigla = New SQLiteCommand("SELECT sigla FROM prov WHERE ID=" & IDprov, anitIO.conn)
                .sigla = cmdSigla.ExecuteScalar.ToString
            End Try
            Try
                ' Both values are read in one Try, so a file lacking indNorma does not load indGG
                ' either.
                .indNorma = rs.Item("indNorma")
                .indGG = rs.Item("indGG")
            Catch
            End Try
            .IDcomune = rs.Item("IDcom")
            ' CInt rounds to the nearest integer and sends halves to the even one, so an alt of
            ' 123.5 loads as 124 and 122.5 as 122.
            .alt = CInt(rs.Item("alt"))
        End With
        Dim par As clsParete
        rs.Close()

        'carica anagr
        Try
            cmd.CommandText = "SELECT * FROM anagr"
            rs = cmd.ExecuteReader
            If rs.HasRows Then
                rs.Read()
                With prog.anagr
                    .committente = rs.Item("committente").ToString
                    .indirizzo = rs.Item("indirizzo").ToString
                    .telefono = rs.Item("telefono").ToString
                    .email = rs.Item("email").ToString
                    .esecutore = rs.Item("esecutore").ToString
                    .commento = rs.Item("commento").ToString
                End With
            End If
            rs.Close()
        Catch ex As Exception
            ' If the SELECT itself failed, rs is still the prog reader closed above, so IsClosed
            ' is True and nothing more is closed.
            If Not rs.IsClosed Then rs.Close()
        End Try

        ' Items are appended in IDpar order, so list index IDpar-1 matches the IDpar that
        ' salvaProg wrote, as long as the numbers run 1, 2, 3 without gaps.
        cmd.CommandText = "SELECT * FROM pareti ORDER BY IDpar"
        Try
            rs = cmd.ExecuteReader
        Catch ex As Exception
            Exit Sub
        End Try

        Dim IDpar As Integer
        While rs.Read
            IDpar = rs.Item("IDpar")
            ' Each item receives prog.clima in its constructor.
            par = New clsParete(prog.clima)
            ' If apriParete finds no row, the item is still added with its constructor values.
            apriParete(par, IDpar, cnn)
            prog.pareti.Add(par)
        End While
        rs.Close()


        'carica condInt
        cmd.CommandText = "SELECT * FROM condInt ORDER BY IDpar"
        Try
            rs = cmd.ExecuteReader
        Catch ex As Exception
            Exit Sub
        End Try

        Dim ci As clsCondSup
        While rs.Read
            ' IDpar 0 is the project row, and any other value N goes to item N-1. An IDpar with no
            ' matching item raises ArgumentOutOfRangeException, which is not caught.
            If CInt(rs.Item("IDpar")) = 0 Then
                ci = prog.condInt
            Else
                ci = prog.pareti(CInt(rs.Item("IDpar")) - 1).condSup
            End If
            With ci
                ' The fields are assigned in order inside one Try, so an older file whose condInt
                ' lacks tipoAmbNrisc and btr still loads every field before them.
                Try
                    .bDefault = rs.Item("bDefault")
                    .tipoCalcSup = rs.Item("tipoCondInt")
                    .indClass = rs.Item("indClass")
                    .Tint = rs.Item("Tint")
                    .PhiI = rs.Item("PhiI")
                    .G = rs.Item("prodVap")
                    .vol = rs.Item("vol")
                    .nConst = rs.Item("nCost")
                    .ricAria = rs.Item("ricAria")
                    .ricAria0 = rs.Item("ricAria0")
                    .ricAria1 = rs.Item("ricAria1")
                    .tipoAmbNrisc = rs.Item("tipoAmbNrisc")
                    .btr = rs.Item("btr")
                Catch ex As Exception
                End Try
            End With
        End While
        rs.Close()
        ' The project's critical months, which unlock the structure list as frmClimaInt does.
        prog.condInt.calcMesiCritici()
        Dim p As Integer
        Dim g As clsGlaser
        ' This loop runs after all condInt rows are applied, so verCondSup and the clsGlaser
        ' calculation see each item's loaded conditions.
        For p = 1 To prog.pareti.Count
            prog.pareti(p - 1).verCondSup()
            g = New clsGlaser(prog.pareti(p - 1))
            g.calcCond()
        Next
    End Sub
    ''' <summary>
    ''' Fills par from the pareti row with IDpar ID, then its layers from paretiMat in nr order,
    ''' then its controterra data. Most columns are read in their own Try, so files written before a
    ''' column existed still load. spess, descr and orient have no Try and must be present. A failed
    ''' layer read ends the layer loop, keeping the layers read so far.
    ''' </summary>
    Friend Sub apriParete(ByRef par As clsParete, ByVal ID As Integer, ByRef cnn As OleDbConnection)
        Dim cmd As New OleDb.OleDbCommand()
        cmd.Connection = cnn

        cmd.CommandText = "SELECT * FROM pareti WHERE IDpar = " & ID

        Dim rs As OleDb.OleDbDataReader

        Try
            rs = cmd.ExecuteReader
        Catch ex As Exception
            ' The retry sends the same query once more, and a second failure is not caught.
            cmd.CommandText = "SELECT * FROM pareti WHERE IDpar = " & ID
            rs = cmd.ExecuteReader
        End Try

        ' With no row, par keeps its constructor values and no layers or controterra data are
        ' read.
        If Not rs.HasRows Then
            rs.Close()
            Exit Sub
        End If

        rs.Read()
        With par
            Try
                ' Older files without cat leave it empty, which sends the item into the branches
                ' for categories that match none of the patterns below.
                .cat = rs.Item("cat").ToString
            Catch ex As Exception
            End Try
            Try
                .tipoDato = rs.Item("tipoDato")
                .indDB = rs.Item("indDB")
                .indSpess = rs.Item("indSpess")
                .indPte = rs.Item("indPte")
            Catch ex As Exception
            End Try
            .spess = rs.Item("spess")
            .descr = rs.Item("descr").ToString
            Try
                .descrDett = rs.Item("descrDett").ToString
            Catch ex As Exception
            End Try
            .orient = rs.Item("orient")
            Try
                .bSupE = rs.Item("bSupE")
                .bSupI = rs.Item("bSupI")
            Catch ex As Exception
                ' Older files have supEst instead of bSupE and bSupI. Its values 0 and 1 are
                ' mapped to SupEsposta.EstCopertura and SupEsposta.IntParete, and bSupI is set to
                ' 0.
                Try
                    .bSupE = rs.Item("supEst")
                    If .bSupE = 0 Then .bSupE = SupEsposta.EstCopertura
                    If .bSupE = 1 Then .bSupE = SupEsposta.IntParete
                    .bSupI = 0
                Catch
                End Try
            End Try
            Try
                .indCol = rs.Item("indCol")
            Catch ex As Exception
            End Try
            Try
                .alpha = rs.Item("alpha")
            Catch ex As Exception
            End Try
            Try
                .bIrr = rs.Item("bIrr")
            Catch ex As Exception
            End Try
            Try
                .eps = rs.Item("eps")
            Catch ex As Exception
            End Try

            Try
                .U = rs.Item("U")
                .chiInt = rs.Item("chiInt")
                .chiEst = rs.Item("chiEst")
            Catch ex As Exception
            End Try
            Try
                .Yie = rs.Item("YieH")
                .YieEst = rs.Item("YieC")
            Catch ex As Exception
            End Try
            Try
                .bChius = rs.Item("bChius")
            Catch ex As Exception
            End Try

            ' area(0) is taken from areaTot first, and the branch below may replace it.
            Try
                .area(0) = rs.Item("areaTot")
            Catch
            End Try
            ' "S?" and "P?" match only two-character categories. For one ending in "E", such as
            ' "PE", area(0) is taken from the spess column; for others, such as "PU", it comes
            ' from areaTot. A longer category, such as "TPU", reloads spess and massaSup instead,
            ' without a Try.
            If .cat Like "S?" Or .cat Like "P?" Then
                If .cat Like "*E" Then
                    .area(0) = rs.Item("spess")
                Else
                    .area(0) = rs.Item("areaTot")
                End If
            Else
                .spess = rs.Item("spess")
                .massaSup = rs.Item("massaSup")
            End If


            Try
                .acu.formRw = rs.Item("formRw")
            Catch ex As Exception
            End Try
            Try
                .acu.Rw = rs.Item("Rw")
            Catch ex As Exception
            End Try
            ' Lnw is read here for categories starting with "TS" and further down for those
            ' starting with "P". Categories starting with "AM" read the same column into DeltaLw,
            ' matching how salvaParete stores them.
            If .cat Like "TS*" Then
                Try
                    .acu.Lnw = rs.Item("Lnw")
                Catch ex As Exception
                End Try
            End If
            ' datoAdd fills both rigDin and spessD(0). tipoMass is read only for categories ending
            ' in "U" and is set to 0 otherwise.
            If .cat Like "A*" Then
                Try
                    .acu.rigDin = rs.Item("datoAdd")
                    .acu.spessD(0) = rs.Item("datoAdd")
                    If .cat Like "*U" Then
                        .acu.tipoMass = rs.Item("tipoMass")
                    Else
                        .acu.tipoMass = 0
                    End If
                Catch
                End Try
                Try
                    .acu.descrMatRes = rs.Item("descrMatRes").ToString
                Catch
                End Try
            End If

            If .cat Like "AM*" Then
                Try
                    .acu.DeltaLw = rs.Item("Lnw")
                Catch ex As Exception
                End Try
            End If
            If .cat Like "P*" Then
                Try
                    .acu.Lnw = rs.Item("Lnw")
                Catch ex As Exception
                End Try
            End If

            ' The file column goes into cod for every category except those ending in "U".
            If Not .cat Like "*U" Then
                Try
                    .cod = rs.Item("file").ToString
                Catch ex As Exception
                End Try
            End If
        End With
        rs.Close()

        ' The list is emptied so that the layers read below are the only ones.
        par.materiali.Clear()
        Dim sql As String = "SELECT * FROM paretiMat WHERE IDpar = " & ID & " ORDER BY nr"

        cmd.CommandText = sql
        Dim mat As clsMateriale
        Try
            rs = cmd.ExecuteReader
            While rs.Read
                mat = New clsMateriale
                mat.cat = rs.Item("cat").ToString
                Try
                    mat.ID = rs.Item("IDmat")
                Catch ex As Exception
                End Try
                mat.descr = rs.Item("descr").ToString
                mat.spess = rs.Item("spess")
                mat.rho = rs.Item("rho")
                ' C is read as stored, with no CalToJ conversion, matching salvaParMat.
                mat.C = rs.Item("C")
                mat.mu = rs.Item("mU")

                ' "INA" and "LZR" layers take vent, areaVent and the two eps values, and copy
                ' orient from the item; lambda is not read for them. Other categories read lambda
                ' instead.
                If mat.cat = "INA" Or mat.cat = "LZR" Then
                    mat.vent = rs.Item("Vent")
                    ' Older files have no areaVent column.
                    Try
                        mat.areaVent = rs.Item("areaVent")
                    Catch
                    End Try
                    mat.epsEst = rs.Item("epsEst")
                    mat.epsInt = rs.Item("epsInt")
                    mat.orient = par.orient
                Else
                    mat.lambda = rs.Item("lambda")
                End If
                ' Older files without bUte or rigDin2 leave those members unset.
                Try
                    mat.bUte = rs.Item("bUte")
                Catch

                End Try

                Try
                    mat.rigDin2 = rs.Item("rigDin2")
                Catch

                End Try


                par.materiali.Add(mat)
            End While
            rs.Close()
        Catch
            If Not rs.IsClosed Then rs.Close()
        End Try
        ' The totals are computed only when at least one layer was read.
        If par.materiali.Count > 0 Then
            par.calcTot()
            par.calcF()
        End If

        ' This call runs even when no layers were read.
        apriControTerra(par.condSup.controTerra, cnn, ID)

    End Sub
    ''' <summary>
    ''' Loads the controterra row of ID into ct. A missing table ends the routine with ct untouched.
    ''' The fields are assigned in order inside one Try, so a table without the last four columns
    ''' still loads the first nine.
    ''' </summary>
    Friend Sub apriControTerra(ByRef ct As clsControTerra, ByRef cnn As OleDbConnection, ByVal ID As Integer)
        Dim cmd As New OleDb.OleDbCommand("", cnn)
        cmd.CommandText = "SELECT * FROM controterra WHERE IDpar=" & ID
        Dim rs As OleDb.OleDbDataReader
        Try
            rs = cmd.ExecuteReader
        Catch ex As Exception
            Exit Sub
        End Try
        If rs.HasRows Then
            Try
                rs.Read()
                ct.bVesp = rs.Item("bVesp")
                ct.P = rs.Item("P")
                ct.z = rs.Item("z")
                ct.h = rs.Item("h")
                ct.spess = rs.Item("spess")
                ct.area = rs.Item("area")
                ct.Upav = rs.Item("Upav")
                ct.tipoTerr = rs.Item("tipoTerr")
                ct.lambda = rs.Item("lambda")

                ct.tipoScherm = rs.Item("tipoScherm")
                ct.fw = rs.Item("fw")
                ct.eps = rs.Item("eps")
                ct.vVent = rs.Item("vVent")
            Catch ex As Exception
            End Try
        End If
        rs.Close()
    End Sub
    ''' <summary>
    ''' Reads the materiali rows with the given cat and ID into an array indexed by each row's nr.
    ''' Slot 0 is created up front. A row with nr above 0 grows the array to that index and gets its
    ''' own object, so rows with nr 0, 1 and 2, read in that order, give three entries. Without an
    ''' nr column, every row writes into slot 0 and the last one read stays.
    ''' </summary>
    Friend Function apriMateriale(ByVal cat As String, ByVal ID As Integer, ByRef cnn As OleDb.OleDbConnection, ByVal spess As Double) As it.anit.base.clsMateriale()
        Dim cmd As New OleDb.OleDbCommand
        Dim sql As String = "SELECT * FROM materiali WHERE cat = '" & Replace(cat, "'", "''") & "' AND ID = " & ID
        cmd.Connection = cnn
        cmd.CommandText = sql
        Dim rs As OleDb.OleDbDataReader
        Try
            rs = cmd.ExecuteReader
        Catch ex As Exception
            ' A missing table is created first. For any error the query runs again, and a second
            ' failure is not caught.
            If ex.Message Like "*non è in grado di trovare la tabella*" Then
                With cmd
                    creaTabMateriali(.Connection)
                End With
            End If
            rs = cmd.ExecuteReader
        End Try
        Dim mat(0) As clsMateriale
        Dim nr As Integer
        mat(0) = New clsMateriale
        While rs.Read
            Try
                nr = rs.Item("nr")
            Catch ex As Exception
                nr = 0
            End Try
            If nr > 0 Then
                ReDim Preserve mat(nr)
                mat(nr) = New clsMateriale
            End If
            ' nr -1 is treated as slot 0.
            If nr = -1 Then nr = 0

            mat(nr).cat = rs.Item("cat").ToString
            Try
                mat(nr).descr = rs.Item("descr").ToString
            Catch ex As Exception
                ' Older tables name the description column nome.
                mat(nr).descr = rs.Item("nome").ToString
            End Try

            ' Layers after the first copy mat(0)'s descr, as read so far, into descrMulti.
            If nr > 0 Then mat(nr).descrMulti = mat(0).descr

            Try
                mat(nr).spess = rs.Item("spess")
            Catch ex As Exception
                mat(nr).spess = 0
            End Try

            mat(nr).rho = rs.Item("rho")
            ' The stored C is multiplied by CalToJ, reversing the division in salvaMateriale.
            mat(nr).C = CDbl(rs.Item("C")) * it.anit.base.anitUtil.CalToJ
            mat(nr).mu = rs.Item("mu")

            ' For "INA", vent comes from the description: text containing "fortemente" gives 2,
            ' "debolmente" gives 1, and anything else 0. lambda is not read for these rows.
            If mat(nr).cat = "INA" Then
                If mat(nr).descr Like "*fortemente*" Then
                    mat(nr).vent = 2
                ElseIf mat(nr).descr Like "*debolmente*" Then
                    mat(nr).vent = 1
                Else : mat(nr).vent = 0
                End If
            Else
                mat(nr).lambda = rs.Item("lambda")
            End If
            ' This tests the cat argument. Categories not starting with "CI" read the convLambda
            ' columns, assigned in order inside one Try, so a table lacking the later columns
            ' keeps the values read before them.
            If Not cat Like "CI*" Then
                With mat(nr).convLambda
                    Try
                        .lambdaD = rs.Item("lambdaD")
                        .Tprog = rs.Item("Tprog")
                        .tipo = rs.Item("tipo")
                        .fT = rs.Item("fT")

                        .w100 = rs.Item("w100")
                        .urRif = rs.Item("URrif")
                        .wRif = rs.Item("Wrif")
                        .fw = rs.Item("fw")
                        .urProg = rs.Item("URprog")
                    Catch ex As Exception
                    End Try
                End With
            End If
        End While
        rs.Close()
        Return mat
    End Function
#End Region
End Module
