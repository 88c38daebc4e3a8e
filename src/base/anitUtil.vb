''' <summary>
''' Small helpers shared by the library and the program: number input and conversion, month
''' names, saturation pressure.
''' </summary>
Public Module anitUtil
    ''' <summary>kcal/kgK to J/kgK: 1 kcal = 4186.8 J.</summary>
    Public Const CalToJ As Double = 4186.8
    Private ReadOnly nomiMesi() As String = {"", "Gennaio", "Febbraio", "Marzo", "Aprile", "Maggio", "Giugno", _
        "Luglio", "Agosto", "Settembre", "Ottobre", "Novembre", "Dicembre"}

    ''' <summary>Doubles the apostrophes of a text written into an SQL literal.</summary>
    Public Function Apo2(ByVal s As String) As String
        If s Is Nothing Then Return ""
        Return s.Replace("'", "''")
    End Function

    ''' <summary>Turns a decimal comma into a point, for Val() and SQL numeric literals.</summary>
    Public Function VirgPunto(ByVal s As Object) As String
        If s Is Nothing OrElse IsDBNull(s) Then Return ""
        Return CStr(s).Replace(",", ".")
    End Function

    ''' <summary>Italian name of calendar month i (1 to 12); 0 and any other value give "".</summary>
    Public Function mese(ByVal i As Integer) As String
        If i < 1 OrElse i > 12 Then Return ""
        Return nomiMesi(i)
    End Function

    ''' <summary>KeyPress filter for real numbers: digits, one decimal separator, minus and control keys.</summary>
    Public Function Reali(ByVal c As Char) As Char
        If Char.IsDigit(c) OrElse Char.IsControl(c) OrElse c = ","c OrElse c = "."c OrElse c = "-"c Then Return c
        Return Nothing
    End Function

    ''' <summary>KeyPress filter for whole numbers.</summary>
    Public Function interi(ByVal c As Char) As Char
        If Char.IsDigit(c) OrElse Char.IsControl(c) Then Return c
        Return Nothing
    End Function

    ''' <summary>Saturation vapour pressure in Pa at T in °C (UNI EN ISO 13788, over water and over ice).</summary>
    Public Function pressSat(ByVal T As Double) As Double
        If T >= 0 Then
            Return 610.5 * Math.Exp(17.269 * T / (237.3 + T))
        Else
            Return 610.5 * Math.Exp(21.875 * T / (265.5 + T))
        End If
    End Function

    ''' <summary>Days in calendar month m of a common year.</summary>
    Public Function giorniMese(ByVal m As Integer) As Integer
        Return DateTime.DaysInMonth(2001, (m - 1) Mod 12 + 1)
    End Function

    ''' <summary>
    ''' Checks a grid cell value: a number is kept within vMin and vMax (clamped); a text that is
    ''' not a number becomes vDef.
    ''' </summary>
    Public Sub valCella(ByRef v As Object, ByVal vMin As Double, ByVal vMax As Double, ByVal vDef As Double)
        Dim s As String = VirgPunto(v).Trim
        If s = "" OrElse Not Double.TryParse(s, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, Nothing) Then
            v = vDef
            Exit Sub
        End If
        Dim x As Double = Val(s)
        If x < vMin Then x = vMin
        If x > vMax Then x = vMax
        v = x
    End Sub
End Module
