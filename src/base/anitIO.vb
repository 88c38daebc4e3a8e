Imports System.Data.SQLite
''' <summary>
''' Database access of the library: the application database and the program's folders.
''' </summary>
Public Module anitIO
    ''' <summary>The application database DATI\anit.db, opened by modIO.impostaDBci.</summary>
    Public conn As SQLiteConnection
    ''' <summary>Application folder (holds DATI, PROG and Resources).</summary>
    Public percorsoAppl As String = ""
    ''' <summary>User folder, MyDocuments\NORVEZA (user archive, temp.ci).</summary>
    Public percorsoUte As String = ""

    ''' <summary>Called by the main window once it has closed, after its own connections; it has nothing to close.</summary>
    Public Sub chiudiConnServer()
    End Sub

    ''' <summary>
    ''' Reads material ID of category cat from the catalogue of source norma (the Tag of frmParete's
    ''' source button) and, when azienda is not empty, of that supplier. Same array convention as
    ''' modIO.apriMateriale: element 0 is the material, rows with nr above 0 are the layers of a
    ''' multi-layer product at index nr. C is stored in kcal/kgK and returned in J/kgK.
    ''' </summary>
    Public Function apriMateriale(ByVal cat As String, ByVal ID As Integer, ByVal cn As SQLiteConnection, ByVal norma As String, ByVal azienda As String) As clsMateriale()
        Dim cmd As New SQLiteCommand("SELECT * FROM materiali WHERE cat = @cat AND norma = @norma AND ID = @ID", cn)
        If azienda <> "" Then
            cmd.CommandText &= " AND azienda = @azienda"
            cmd.Parameters.AddWithValue("@azienda", azienda)
        End If
        cmd.CommandText &= " ORDER BY nr"
        cmd.Parameters.AddWithValue("@cat", cat)
        cmd.Parameters.AddWithValue("@norma", norma)
        cmd.Parameters.AddWithValue("@ID", ID)
        Dim mat(0) As clsMateriale
        mat(0) = New clsMateriale
        Dim rs As SQLiteDataReader = cmd.ExecuteReader
        While rs.Read
            Dim nr As Integer = rs("nr")
            If nr > 0 Then
                ReDim Preserve mat(nr)
                mat(nr) = New clsMateriale
            End If
            With mat(nr)
                .cat = rs("cat").ToString
                .descr = rs("descr").ToString
                If nr > 0 Then .descrMulti = mat(0).descr
                .spess = rs("spess")
                .rho = rs("rho")
                .C = CDbl(rs("C")) * CalToJ
                .mu = rs("mu")
                ' Air layers get no lambda; the ventilation grade comes from the name.
                If .cat = "INA" Then
                    If .descr Like "*fortemente*" Then
                        .vent = 2
                    ElseIf .descr Like "*debolmente*" Then
                        .vent = 1
                    Else : .vent = 0
                    End If
                Else
                    .lambda = rs("lambda")
                End If
                With .convLambda
                    .lambdaD = rs("lambdaD")
                    .Tprog = rs("Tprog")
                    .tipo = rs("tipo")
                    .fT = rs("fT")
                    .w100 = rs("w100")
                    .urRif = rs("URrif")
                    .wRif = rs("Wrif")
                    .fw = rs("fw")
                    .urProg = rs("URprog")
                End With
            End With
        End While
        rs.Close()
        Return mat
    End Function

    ''' <summary>
    ''' Loads structure ID of table tabella (pareti11552) into par with its paretiMat layers, outer
    ''' layer first, then works out the totals and the dynamic values as modIO.apriParete does.
    ''' Air layers (INA, LZR) take ventilation and emissivities and the structure's orientation
    ''' instead of lambda. paretiMat stores C in J/kgK. s and x are not used.
    ''' </summary>
    Public Sub apriParete(ByRef par As clsParete, ByVal ID As Integer, ByVal cn As SQLiteConnection, ByVal s As String, ByVal tabella As String, ByVal x As Object)
        Dim cmd As New SQLiteCommand("SELECT * FROM " & tabella & " WHERE IDpar = @ID", cn)
        cmd.Parameters.AddWithValue("@ID", ID)
        Dim rs As SQLiteDataReader = cmd.ExecuteReader
        If Not rs.Read Then
            rs.Close()
            Exit Sub
        End If
        par.descr = rs("descr").ToString
        par.orient = rs("orient")
        par.spess = rs("spess")
        par.massaSup = rs("massaSup")
        par.U = rs("U")
        rs.Close()

        par.materiali.Clear()
        cmd.CommandText = "SELECT * FROM paretiMat WHERE IDpar = @ID ORDER BY nr"
        rs = cmd.ExecuteReader
        While rs.Read
            Dim mat As New clsMateriale
            mat.cat = rs("cat").ToString
            mat.descr = rs("descr").ToString
            mat.spess = rs("spess")
            mat.rho = rs("rho")
            mat.C = rs("C")
            mat.mu = rs("mu")
            If mat.cat = "INA" Or mat.cat = "LZR" Then
                mat.vent = rs("vent")
                mat.areaVent = rs("areaVent")
                mat.epsEst = rs("epsEst")
                mat.epsInt = rs("epsInt")
                mat.orient = par.orient
            Else
                mat.lambda = rs("lambda")
            End If
            par.materiali.Add(mat)
        End While
        rs.Close()
        If par.materiali.Count > 0 Then
            par.calcTot()
            par.calcF()
        End If
    End Sub
End Module
