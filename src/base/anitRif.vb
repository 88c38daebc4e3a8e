''' <summary>
''' Reference and limit thermal transmittances of the opaque envelope, DM 26/06/2015, W/m²K.
''' Index i: 0 = from 1 October 2015, 1 = from 1 January 2019/2021 (2016 for LOMBARDIA, 2017 for
''' EMILIA); index j: 0 roofs, 1 walls, 2 floors.
''' </summary>
Public Module anitRif
    ''' <summary>Reference building (new buildings), Appendix A, Tables 1 to 3. Filled by defUrif.</summary>
    Public Urif(1, 2) As Double
    ''' <summary>Existing buildings under renovation, Appendix B, Tables 1 to 3. Filled by defUlim.</summary>
    Public Ulim(1, 2) As Double

    ''' <summary>Fills Urif for climate zone zc (A and B share the values; any other text gives 0).</summary>
    Public Sub defUrif(ByVal zc As String)
        Select Case zc
            Case "A", "B"
                riempi(Urif, 0.38, 0.45, 0.46, 0.35, 0.43, 0.44)
            Case "C"
                riempi(Urif, 0.36, 0.38, 0.4, 0.33, 0.34, 0.38)
            Case "D"
                riempi(Urif, 0.3, 0.34, 0.32, 0.26, 0.29, 0.29)
            Case "E"
                riempi(Urif, 0.25, 0.3, 0.3, 0.22, 0.26, 0.26)
            Case "F"
                riempi(Urif, 0.23, 0.28, 0.28, 0.2, 0.24, 0.24)
            Case Else
                riempi(Urif, 0, 0, 0, 0, 0, 0)
        End Select
    End Sub

    ''' <summary>
    ''' Fills Ulim for zone zc and region regione. EMILIA (DGR 967/2015) brings the second column
    ''' forward to 2017 with the same values; LOMBARDIA (DGR 3868/2015, DDUO 6480/2015) applies
    ''' the second column from 1 January 2016, so it fills both columns with it.
    ''' </summary>
    Public Sub defUlim(ByVal zc As String, ByVal regione As String)
        Select Case zc
            Case "A", "B"
                riempi(Ulim, 0.34, 0.45, 0.48, 0.32, 0.4, 0.42)
            Case "C"
                riempi(Ulim, 0.34, 0.4, 0.42, 0.32, 0.36, 0.38)
            Case "D"
                riempi(Ulim, 0.28, 0.36, 0.36, 0.26, 0.32, 0.32)
            Case "E"
                riempi(Ulim, 0.26, 0.3, 0.31, 0.24, 0.28, 0.29)
            Case "F"
                riempi(Ulim, 0.24, 0.28, 0.3, 0.22, 0.26, 0.28)
            Case Else
                riempi(Ulim, 0, 0, 0, 0, 0, 0)
        End Select
        If regione = "LOMBARDIA" Then
            For j As Integer = 0 To 2
                Ulim(0, j) = Ulim(1, j)
            Next
        End If
    End Sub

    ''' <summary>Row 0 gets roofs, walls, floors of 2015 (c0, p0, f0), row 1 those of 2019/2021.</summary>
    Private Sub riempi(ByVal u(,) As Double, ByVal c0 As Double, ByVal p0 As Double, ByVal f0 As Double, _
                       ByVal c1 As Double, ByVal p1 As Double, ByVal f1 As Double)
        u(0, 0) = c0 : u(0, 1) = p0 : u(0, 2) = f0
        u(1, 0) = c1 : u(1, 1) = p1 : u(1, 2) = f1
    End Sub
End Module
