''' <summary>
''' Ground contact of a structure after UNI EN ISO 13370: the floor on the ground (or the floor
''' of a basement z deep), the basement wall (orient 1) and the floor over a ventilated crawl
''' space (bSupE 3 on the owning conditions).
''' </summary>
Public Class clsControTerra
    Public bVesp As Byte
    ''' <summary>Floor perimeter, m.</summary>
    Public P As Double
    ''' <summary>Floor area, m².</summary>
    Public area As Double
    ''' <summary>Depth of the floor below ground level (height of the basement wall), m.</summary>
    Public z As Double
    ''' <summary>Height of the crawl-space floor above the outside ground, m.</summary>
    Public h As Double
    ''' <summary>Thickness w of the outer walls, m.</summary>
    Public spess As Double
    ''' <summary>Transmittance of the basement floor, W/m²K (used for the basement wall).</summary>
    Public Upav As Double
    Public lambda As Double = 2
    Public fw As Double = 0.05
    ''' <summary>Area of the ventilation openings per perimeter length, m²/m.</summary>
    Public eps As Double
    ''' <summary>Wind speed, m/s; 0 takes the climate's mean speed.</summary>
    Public vVent As Double
    ''' <summary>The conditions that hold this object: their bSupE, orient and climate.</summary>
    Friend cs As clsCondSup
    ''' <summary>Transmittance of the structure itself, 1 / (Rsi + R + Rse), W/m²K.</summary>
    Friend Upar As Double
    Private mTipoTerr As Byte = 2
    Private mTipoScherm As Byte = 2

    ''' <summary>Soil: 1 clay or silt (λ 1.5), 2 sand or gravel (λ 2.0), 3 homogeneous rock (λ 3.5). Setting it resets lambda.</summary>
    Public Property tipoTerr() As Byte
        Get
            Return mTipoTerr
        End Get
        Set(ByVal value As Byte)
            mTipoTerr = value
            Select Case value
                Case 1
                    lambda = 1.5
                Case 2
                    lambda = 2
                Case 3
                    lambda = 3.5
            End Select
        End Set
    End Property
    ''' <summary>Wind shielding: 1 sheltered (fw 0.02), 2 average (0.05), 3 exposed (0.10). Setting it resets fw.</summary>
    Public Property tipoScherm() As Byte
        Get
            Return mTipoScherm
        End Get
        Set(ByVal value As Byte)
            mTipoScherm = value
            Select Case value
                Case 1
                    fw = 0.02
                Case 2
                    fw = 0.05
                Case 3
                    fw = 0.1
            End Select
        End Set
    End Property
    ''' <summary>Characteristic dimension B' = A / (0.5 P), m.</summary>
    Public ReadOnly Property B() As Double
        Get
            Return area / (0.5 * P)
        End Get
    End Property
    ''' <summary>Equivalent ground thickness of the floor, m, for the structure's orient.</summary>
    Public ReadOnly Property dt() As Double
        Get
            Return dtOr(cs.orient)
        End Get
    End Property
    ''' <summary>Ventilation loss of the crawl space, W/K: 1450 · ε · v · fw / B' times A.</summary>
    Public ReadOnly Property Hv() As Double
        Get
            Dim v As Double = vVent
            If v = 0 Then v = cs.clima.vVentM
            Return 1450 * eps * v * fw * 0.5 * P
        End Get
    End Property
    ''' <summary>
    ''' Transmittance to the ground, W/m²K. Crawl space: 1/U = 1/Upar + 1/(Ug + Ux) with
    ''' Ux = 2 h Upav / B' + Hv / A. Basement wall (orient 1): 2λ/(πz) (1 + 0.5 dt/(dt + z))
    ''' ln(z/dw + 1), dw = λ (1/Upar + Rse). Floor: Ubf of the depth z (z = 0 is the floor on the ground).
    ''' </summary>
    Public ReadOnly Property U(ByVal orient As Integer) As Double
        Get
            If cs.bSupE = SupEsposta.Interrato Then
                Dim Ux As Double = 2 * h * Upav / B + Hv / area
                Return 1 / (1 / Upar + 1 / (Ubf(dtOr(orient) + 0.5 * z) + Ux))
            ElseIf orient = 1 Then
                Dim dw As Double = lambda * (1 / Upar + 0.04)
                Dim d As Double = Math.Min(dtOr(orient), dw)
                Return 2 * lambda / (Math.PI * z) * (1 + 0.5 * d / (d + z)) * Math.Log(z / dw + 1)
            End If
            Return Ubf(dtOr(orient) + 0.5 * z)
        End Get
    End Property

    Friend Function clone() As clsControTerra
        Return CType(MemberwiseClone(), clsControTerra)
    End Function

    ''' <summary>
    ''' dt = w + λ (Rsi + Rf + Rse): the crawl-space ground is bare (Rsi 0.17, Rse 0.04), the
    ''' basement wall's floor has Upav, and any other floor is the structure itself, whose U
    ''' has no Rse on the ground side (Rse 0.04 here).
    ''' </summary>
    Private Function dtOr(ByVal orient As Integer) As Double
        If cs.bSupE = SupEsposta.Interrato Then Return spess + lambda * (0.17 + 0.04)
        If orient = 1 Then Return spess + lambda / Upav
        Return spess + lambda * (1 / Upar + 0.04)
    End Function

    ''' <summary>Floor on the ground of equivalent thickness d (13370 §9.1).</summary>
    Private Function Ubf(ByVal d As Double) As Double
        If d < B Then Return 2 * lambda / (Math.PI * B + d) * Math.Log(Math.PI * B / d + 1)
        Return lambda / (0.457 * B + d)
    End Function
End Class
