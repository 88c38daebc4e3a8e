Imports it.anit.base
Imports Thermophon

''' <summary>
''' A structure and its layers: the air layers of UNI EN ISO 6946, still and ventilated. Every
''' expected number was worked out by hand apart from the code (python, formulas in the comments).
''' </summary>
Public Class StrutturaTest
    ''' <summary>A layer: category, thickness m, rho kg/m³, lambda W/mK, C J/kgK, mu.</summary>
    Friend Shared Function strato(ByVal cat As String, ByVal s As Double, ByVal rho As Double, ByVal l As Double, ByVal c As Double, ByVal mu As Double) As clsMateriale
        Return New clsMateriale With {.cat = cat, .spess = s, .rho = rho, .lambda = l, .C = c, .mu = mu}
    End Function

    ''' <summary>Outside wall, layers outside to inside, after calcTot.</summary>
    Friend Shared Function parete(ByVal clima As clsClima, ByVal ParamArray strati() As clsMateriale) As clsParete
        Dim p As New clsParete(clima)
        p.materiali.AddRange(strati)
        p.calcTot()
        Return p
    End Function

    ''' <summary>Wall A: plaster 15 mm (1800, 0.9, 1000, 20), masonry 250 mm (800, 0.3, 840, 9), plaster 15 mm (1400, 0.7, 1000, 10).</summary>
    Friend Shared Function pareteA(ByVal clima As clsClima) As clsParete
        Return parete(clima, strato("INT", 0.015, 1800, 0.9, 1000, 20), strato("MUR", 0.25, 800, 0.3, 840, 9), strato("INT", 0.015, 1400, 0.7, 1000, 10))
    End Function

    <Fact>
    Public Sub IntercapedineFermaDebolmenteEFortementeVentilata()
        ' UNI EN ISO 6946 air layer: R = 1/(ha + E·hr0), hr0 = 4σTm³ = 4·5.67e-8·283.15³ = 5.1488,
        ' E = 1/(1/0.9 + 1/0.9 - 1) = 0.81818. 25 mm horizontal: ha = max(1.25, 0.025/0.025) = 1.25,
        ' R = 0.18307 (table 0.18); upward ha = 1.95, R = 0.16227 (0.16); 100 mm downward:
        ' ha = max(0.12·0.1^-0.44, 0.25) = 0.33051, R = 0.22012 (0.22).
        Dim aria As clsMateriale = strato("INA", 0.025, 1.2, 0, 1000, 1)
        aria.epsInt = 0.9 : aria.epsEst = 0.9 : aria.orient = 1
        Assert.Equal(0.18307, aria.Res, 0.00001)
        aria.orient = 0
        Assert.Equal(0.16227, aria.Res, 0.00001)
        aria.orient = -1 : aria.spess = 0.1
        Assert.Equal(0.22012, aria.Res, 0.00001)

        ' Wall C, outside to inside: masonry 0.12 (λ 0.3), air 50 mm horizontal (R 0.18307 as above),
        ' insulation 0.08 (λ 0.035), masonry 0.08 (λ 0.3).
        ' Unventilated: Ru = 0.04 + 0.4 + 0.18307 + 2.285714 + 0.266667 + 0.13 = 3.30545, U = 0.30253.
        ' Strongly ventilated: the outer masonry and the air drop out and Rse = Rsi:
        ' Rv = 0.13 + 2.285714 + 0.266667 + 0.13 = 2.81238, U = 0.35557.
        ' Weakly ventilated, Av = 1000 mm²/m: R = (1500 - Av)/1000·Ru + (Av - 500)/1000·Rv = 3.05892, U = 0.32691.
        Dim ina As clsMateriale = strato("INA", 0.05, 1.2, 0, 1000, 1)
        ina.epsInt = 0.9 : ina.epsEst = 0.9 : ina.orient = 1
        Dim p As clsParete = parete(New clsClima, strato("MUR", 0.12, 800, 0.3, 840, 9), ina, strato("ISO", 0.08, 30, 0.035, 1450, 1), strato("MUR", 0.08, 800, 0.3, 840, 9))
        Assert.Equal(0.30253, p.U, 0.00001)
        ina.vent = 1 : ina.areaVent = 1000
        p.calcTot()
        Assert.Equal(0.32691, p.U, 0.00001)
        Assert.Equal(0.5 * 0.18307, ina.resDebVent, 0.00001)
        ina.vent = 2
        p.calcTot()
        Assert.Equal(0.35557, p.U, 0.00001)
        Assert.Equal(2, p.bVent)
        Assert.Equal(0.17, p.spessFuoriInterc, 6)
    End Sub
End Class
