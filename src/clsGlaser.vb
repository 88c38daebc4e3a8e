' Runs a monthly Glaser vapour-diffusion check on a wall, plus a multi-year drying-time run, and
' computes hourly outer and inner surface temperatures. clsGlaser splits the wall's layers into
' clsInterfaccia sublayers; calcCondMese then fills each one's temperature, saturation pressure
' and vapour pressure, and updates its condensate mass. calcCond runs a 12-month cycle from a dry
' start. calcTempoAsciug seeds unit moisture mid-way through the wet layer and steps through up to
' 120 months until no interface holds condensate. clsTempEst recomputes its 24-hour arrays
' whenever orientation, irradiation flag or absorptance is set.
Imports it.anit.base

Class clsGlaser
    Private mParete As clsParete
    ''' <summary>
    ''' massima resistenza della parte di parete (suddivisa in n mezzi) [m².K.W^(-1)]
    ''' </summary>
    ''' <remarks></remarks>
    Private mRmax As Double = 0.25
    ''' <summary>
    ''' arricchimento di volume per i cambi stato [m³]
    ''' </summary>
    ''' <remarks></remarks>
    Private Const deltaAria As Double = 0.000000000187

    ''' <summary>
    ''' Ordered from the outer surface inward: item 0 is the outer surface resistance with zero Sd,
    ''' and each later item is one slice of a layer. initInterf rebuilds the list on each
    ''' calculation run, so pCond and Ma start fresh.
    ''' </summary>
    Public interfacce As New Collection(Of clsInterfaccia)
    ''' <summary>
    ''' Largest condensate mass found over the months covered by the last calcCond or
    ''' calcTempoAsciug run.
    ''' </summary>
    Private mMaMax As Double
    ''' <summary>
    ''' True after calcCond when no interface still holds condensate at month 12 of the cycle.
    ''' </summary>
    Private mBanno As Boolean
    Private mTipoCond As Short
    ''' <summary>
    ''' Month count at which the drying run first found no condensate; 0 if it never dried within
    ''' 120 months.
    ''' </summary>
    Private mNrMesi As Integer

    ReadOnly Property nrMesi As Integer
        Get
            Return mNrMesi
        End Get
    End Property

    Sub New(ByRef par As clsParete)
        mParete = par
    End Sub
    ReadOnly Property parete As clsParete
        Get
            Return mParete
        End Get
    End Property

    ReadOnly Property MaMax As Double
        Get
            Return mMaMax
        End Get
    End Property

    ''' <summary>
    ''' Largest thermal resistance allowed for one slice. Lowering it gives more, thinner slices in
    ''' initInterf.
    ''' </summary>
    Property Rmax As Double
        Get
            Return mRmax
        End Get
        Set(ByVal value As Double)
            mRmax = value
        End Set
    End Property
    ''' <summary>
    ''' inizializza le interfacce ed i mezzi 
    ''' per il calcolo glaser
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub initInterf(Optional ByVal indCond As Integer = 0)
        ' Each layer is cut into nrDiv equal slices so that no slice exceeds mRmax. Res, thickness
        ' and Sd are shared out evenly among the slices. With indCond > 0, that layer is cut into
        ' 2*nrDiv half-slices and seeded with condensate at its middle interface.
        Dim Interf As clsInterfaccia
        Dim mat As clsMateriale
        Dim nrDiv As Integer
        Dim i As Integer
        Dim jj As Integer
        interfacce.Clear()

        Interf = New clsInterfaccia
        ' When bVent > 0, the outer surface gets Rsi, and the first bVent layers get no slices at
        ' all.
        Dim RSupEst As Double = mParete.Rse 'resistenza della superficie esterna

        If mParete.bVent > 0 Then
            RSupEst = mParete.Rsi
        End If

        Interf.Res = RSupEst
        Interf.Sd = 0
        Interf.spess = 0
        interfacce.Add(Interf)

        ' Layers before the wet layer. With indCond = 0 this loop runs zero times, and the loop
        ' below then takes every layer.
        For i = 1 To indCond - 1
            mat = mParete.materiali(i - 1)
            If mParete.bVent < i Then
                If mat.Res > mRmax Then
                    ' Example: Res 0.6 with mRmax 0.25 gives Fix(2.4)+1 = 3 slices of 0.2 each.
                    nrDiv = Fix(mat.Res / (mRmax)) + 1
                Else
                    nrDiv = 1
                End If
                For jj = 1 To nrDiv
                    Interf = New clsInterfaccia
                    Interf.indMat = i
                    Interf.spess = mat.spess / nrDiv
                    Interf.Res = mat.Res / nrDiv
                    ' mu = -1 marks a material whose Sd comes from SdVar. The starting Sd is taken
                    ' at 80, and bMuVar lets calcCond refine it later.
                    If mat.mu = -1 Then  'valore di mu variabile per il programma Hydrotherm
                        Interf.Sd = mat.SdVar(80) / nrDiv
                        Interf.bMuVar = 1
                    Else
                        Interf.Sd = mat.spEq / nrDiv
                    End If
                    interfacce.Add(Interf)
                Next
            End If
        Next

        If indCond > 0 Then
            mat = mParete.materiali(indCond - 1)
            If mParete.bVent < indCond Then
                ' Uses twice mRmax because each slice is halved below. Example: Res 0.6 gives
                ' Fix(1.2)+1 = 2, so there are 4 half-slices of 0.15 each.
                If mat.Res > 2 * mRmax Then
                    nrDiv = Fix(mat.Res / (2 * mRmax)) + 1
                Else
                    nrDiv = 1
                End If
                ' nrDiv-1 half-slices, then the seeded one. The seeded one's interface therefore
                ' falls after nrDiv halves, which is exactly mid-thickness.
                For i = 1 To nrDiv - 1
                    Interf = New clsInterfaccia
                    Interf.indMat = indCond
                    Interf.spess = 0.5 * mat.spess / nrDiv
                    Interf.Res = 0.5 * mat.Res / nrDiv
                    If mat.mu = -1 Then
                        Interf.Sd = 0.5 * mat.SdVar(80) / nrDiv
                        Interf.bMuVar = 1
                    Else
                        Interf.Sd = 0.5 * mat.spEq / nrDiv
                    End If
                    interfacce.Add(Interf)
                Next

                Interf = New clsInterfaccia
                Interf.indMat = indCond
                Interf.spess = 0.5 * mat.spess / nrDiv
                Interf.Res = 0.5 * mat.Res / nrDiv
                If mat.mu = -1 Then
                    Interf.Sd = 0.5 * mat.SdVar(80) / nrDiv
                    Interf.bMuVar = 1
                Else
                    Interf.Sd = 0.5 * mat.spEq / nrDiv
                End If

                ' Ma(0) is the starting condensate mass that calcCondMese builds on for month 1.
                ' pCond = 1 makes the pressure construction stop at this interface.
                Interf.Ma(0) = 1
                Interf.pCond = 1
                interfacce.Add(Interf)

                ' The remaining nrDiv half-slices complete the layer, so the halves sum back to
                ' the full Res, thickness and Sd.
                For i = 1 To nrDiv
                    Interf = New clsInterfaccia
                    Interf.indMat = indCond
                    Interf.spess = 0.5 * mat.spess / nrDiv
                    Interf.Res = 0.5 * mat.Res / nrDiv
                    If mat.mu = -1 Then
                        Interf.Sd = 0.5 * mat.SdVar(80) / nrDiv
                        Interf.bMuVar = 1
                    Else
                        Interf.Sd = 0.5 * mat.spEq / nrDiv
                    End If
                    interfacce.Add(Interf)
                Next
            End If
        End If

        For i = indCond + 1 To mParete.materiali.Count
            mat = mParete.materiali(i - 1)
            If mParete.bVent < i Then
                If mat.Res > mRmax Then
                    nrDiv = Fix(mat.Res / (mRmax)) + 1
                Else
                    nrDiv = 1
                End If
                For jj = 1 To nrDiv
                    Interf = New clsInterfaccia
                    Interf.indMat = i
                    Interf.spess = mat.spess / nrDiv
                    Interf.Res = mat.Res / nrDiv
                    If mat.mu = -1 Then  'valore di mu variabile per il programma Hydrotherm
                        Interf.Sd = mat.SdVar(80) / nrDiv
                        Interf.bMuVar = 1
                    Else
                        Interf.Sd = mat.spEq / nrDiv
                    End If
                    interfacce.Add(Interf)
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' Index counts months from 1 to 120. Temp, Press and PressS are stored by calendar month,
    ''' while Gc and Ma are stored by Index. Ma(Index) builds on Ma(Index-1), so months must be
    ''' computed in order.
    ''' </summary>
    Private Sub calcCondMese(ByVal Index As Integer)
        'calcolo del tempo di asciugamento
        Dim i, j, meseCal, nDiv, Imin As Integer
        Dim Pmin, Pmed As Double
        Dim tipoCond As Byte
        Dim D1, D2, sd1, sd2, Gc As Double
        Dim inter As clsInterfaccia

        ' Maps Index to a calendar month starting in October: Index 1 gives 10, Index 3 gives 12,
        ' Index 4 gives 1, Index 12 gives 9, and Index 13 gives 10 again.
        meseCal = Index Mod 12
        If meseCal > 3 Then
            meseCal = meseCal - 3
        Else
            meseCal = meseCal + 9
        End If

        inter = interfacce(0) 'le pressioni non si calcolano (gettano numeri senza senso)

        inter.Temp(meseCal) = parete.condSup.Te(meseCal)
        ' For a wall against the ground, the outer interface keeps the outer temperature without
        ' the surface-resistance step.
        If mParete.bSupE <> SupEsposta.Controterra Then
            inter.Temp(meseCal) += interfacce(0).Res * (parete.condSup.Ti(meseCal) - parete.condSup.Te(meseCal)) * parete.U
        End If
        inter.PressS(meseCal) = pressSat(inter.Temp(meseCal))
        inter.Press(meseCal) = parete.condSup.Pe(meseCal)

        ' Each interface temperature is the previous one plus its Res times (Ti-Te)*U. Interface k
        ' therefore sits at Te plus the sum of Res up to k, scaled the same way.
        For i = 2 To interfacce.Count
            inter = interfacce.Item(i - 1)
            inter.Temp(meseCal) = interfacce.Item(i - 2).Temp(meseCal) + interfacce.Item(i - 1).Res * (parete.condSup.Ti(meseCal) - parete.condSup.Te(meseCal)) * parete.U
            inter.PressS(meseCal) = pressSat(inter.Temp(meseCal))
        Next

        ' Builds the pressure line piece by piece. From interface i, it picks the lowest-slope
        ' line (pressure over summed Sd) to either Pi or a downstream saturation pressure. It
        ' fixes the pressures along that segment, then restarts from the segment's end.
        i = 1
        Do While i < interfacce.Count
            inter = interfacce.Item(i - 1)
            nDiv = i
            tipoCond = 0

            sd2 = 0
            For j = i To interfacce.Count - 1
                sd2 += interfacce.Item(j).Sd
            Next

            ' Candidate slope to the interior pressure over the whole remaining Sd.
            Pmin = (parete.condSup.Pi(meseCal) - inter.Press(meseCal)) / sd2
            Imin = interfacce.Count

            ' Scans downstream interfaces, but stops at the first one already marked pCond.
            ' Pressure there is held at saturation, so no segment may pass it. Example: from 1000
            ' Pa with Pi 1400 over Sd 2 (slope 200), an interface with PressS 1100 at Sd 1 (slope
            ' 100) becomes Imin.
            Do While tipoCond = 0 And nDiv < interfacce.Count
                nDiv += 1

                sd2 = 0
                For j = i To nDiv - 1
                    sd2 += interfacce.Item(j).Sd
                Next

                Pmed = (interfacce.Item(nDiv - 1).PressS(meseCal) - inter.Press(meseCal)) / sd2
                If Pmed < Pmin Then
                    Pmin = Pmed
                    Imin = nDiv
                End If

                tipoCond = interfacce.Item(nDiv - 1).pCond 'HP

            Loop

            ' If the scan stopped early at a pCond interface and no lower slope was found, the
            ' segment ends at that interface rather than at the last one.
            If Imin >= nDiv Then
                Imin = nDiv
            End If

            ' Target pressure: Pi only when the segment runs to the last interface, otherwise the
            ' saturation pressure of the end interface.
            If Imin = interfacce.Count Then
                D1 = parete.condSup.Pi(meseCal)
            Else
                D1 = interfacce.Item(Imin - 1).PressS(meseCal)
            End If

            sd2 = 0
            For j = i To Imin - 1
                sd2 = sd2 + interfacce.Item(j).Sd
            Next

            Pmin = (D1 - inter.Press(meseCal)) / sd2

            ' Each interface along the segment gets the start pressure plus slope times the Sd
            ' summed from the start.
            For j = i + 1 To Imin
                sd2 = 0
                For nDiv = i To j - 1
                    sd2 += interfacce.Item(nDiv).Sd
                Next

                interfacce.Item(j - 1).Press(meseCal) = inter.Press(meseCal) + Pmin * sd2
            Next
            ' Imin is always beyond i, so the outer loop moves forward and ends once it reaches
            ' the last interface.
            i = Imin
        Loop

        ' Any interface at or above saturation is marked condensing and clamped to saturation. The
        ' flow balance below depends on these marks.
        For i = 2 To interfacce.Count
            inter = interfacce.Item(i - 1)
            If inter.Press(meseCal) >= inter.PressS(meseCal) Then
                inter.pCond = 1
                inter.bCond = True
                inter.Press(meseCal) = inter.PressS(meseCal)
            End If
        Next

        'altrimenti calcola i flussi

        For i = 2 To interfacce.Count - 1
            inter = interfacce.Item(i - 1)

            ' Both ends of the flow path are the nearest condensing interfaces on each side. When
            ' there are none, they are the first and last interfaces.
            If inter.pCond = 1 Then 'se vi è condensa

                nDiv = i
                tipoCond = 0

                Do While (tipoCond = 0) And (nDiv > 1)
                    nDiv -= 1
                    tipoCond = interfacce.Item(nDiv - 1).pCond
                Loop

                D1 = nDiv
                nDiv = i
                tipoCond = 0
                Do While (tipoCond = 0) And (nDiv < interfacce.Count)
                    nDiv += 1
                    tipoCond = interfacce.Item(nDiv - 1).pCond
                Loop

                D2 = nDiv
                sd1 = 0
                For j = i To D2 - 1
                    sd1 += interfacce.Item(j).Sd
                Next

                sd2 = 0
                For j = D1 To i - 1
                    sd2 += interfacce.Item(j).Sd
                Next

                ' Net monthly mass: the inflow from the inner side minus the outflow to the outer
                ' side, scaled by deltaAria, 86400 and giorniMese. Example: pressures
                ' 1400/1200/1000 with sd1 = 1 and sd2 = 2 give 200 - 100 = 100 > 0, so condensate
                ' builds up.
                Gc = deltaAria * ((interfacce.Item(D2 - 1).Press(meseCal) - inter.Press(meseCal)) / sd1 - (inter.Press(meseCal) - interfacce.Item(D1 - 1).Press(meseCal)) / sd2) * 86400 * giorniMese(meseCal)

                inter.Gc(Index) = Gc
                inter.Ma(Index) = inter.Ma(Index - 1) + inter.Gc(Index)
                ' Condensate gone this month: t1 gets the ratio of days from Ma/Gc, then the
                ' interface is cleared and stops acting as a fixed saturation point next month.
                If inter.Ma(Index) <= 0 Then
                    If inter.Gc(Index) = 0 Then
                        inter.t1 = 0
                    Else
                        inter.t1 = giorniMese(meseCal) * inter.Ma(Index) / inter.Gc(Index)
                    End If
                    inter.Ma(Index) = 0.0#
                    inter.pCond = 0
                End If
            Else
                ' Interfaces not condensing hold no mass. That is why the month-0 seed must also
                ' be marked pCond.
                inter.Gc(Index) = 0.0#
                inter.Ma(Index) = 0.0#
            End If
        Next
    End Sub

    ''' <summary>
    ''' calcola il tempo di asciugamento
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub calcTempoAsciug()
        ' Each month number is 12*(anno-1)+Mese, and calcCondMese reuses its per-calendar-month
        ' temperature and pressure slots each year. The run stops at the first month where every
        ' interface has Ma = 0.
        Dim anno As Integer
        Dim Mese As Integer
        Dim inter As clsInterfaccia

        ' Seeds unit condensate at the middle interface of the wall's wet layer before month 1.
        initInterf(parete.indBagnato) 'solo i mesi con bCond=.true..

        mNrMesi = 0

        anno = 1
        Do
            Mese = 1
            Do
                calcCondMese(12 * (anno - 1) + Mese)

                'calcola quanto condensa
                mMaMax = 0
                For Each inter In interfacce
                    If mMaMax < inter.Ma(12 * (anno - 1) + Mese) Then
                        mMaMax = inter.Ma(12 * (anno - 1) + Mese)
                    End If
                Next

                ' Exit Do leaves only the month loop. The mNrMesi > 0 check below then leaves the
                ' year loop as well.
                If mMaMax = 0 Then 'se nessun mezzo condensa
                    'a quel punto mMaMax=0 e bCond è False
                    'mese e anno sono pronti per evitare il calcolo
                    'inutile degli anni successivi
                    mNrMesi = 12 * (anno - 1) + Mese
                    Exit Do
                End If
                Mese += 1
            Loop Until Mese > 12

            If mNrMesi > 0 Then Exit Do
            anno += 1
        Loop Until anno > 10

        ' Rescans all 120 months, so MaMax is the peak over the whole run. Months after drying are
        ' still zero from construction.
        mMaMax = 0
        Mese = 1
        Do
            For Each inter In interfacce
                If mMaMax < inter.Ma(Mese) Then
                    mMaMax = inter.Ma(Mese)
                End If
            Next
            Mese += 1
        Loop Until Mese > 120
    End Sub

    ''' <summary>
    ''' Sum of absolute differences, taken over v's length; v1 must be at least that long.
    ''' </summary>
    Private Function dist(ByVal v As Double(), ByVal v1 As Double()) As Double
        Dim Sum As Double = 0
        Dim i As Integer

        For i = 0 To v.GetLength(0) - 1
            Sum += Math.Abs(v(i) - v1(i))
        Next
        Return Sum
    End Function

    ''' <summary>
    ''' calcola il diagramma glaser a partire dalle condizioni al contorno a mezzanotte del 15 gennaio
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub calcCond()
        Dim inter As clsInterfaccia
        Dim muVar As Byte
        Dim SdPrec(), SdVar() As Double
        Dim D1 As Double
        Dim i, j As Integer
        Dim urPerc As Double
        Dim Mese, meseCal As Integer

        ' No wet layer, so every layer is sliced normally and the cycle starts dry.
        initInterf()

        muVar = 0
        For Each inter In interfacce
            If inter.bMuVar = 1 Then 'se ho un materiale che ha mu dipendente dall'umidità
                muVar = 1
                Exit For
            End If
        Next

        If muVar = 1 Then
            ' SdPrec holds the previous pass's Sd values for the convergence test. It starts from
            ' the values set in initInterf.
            ReDim SdPrec(interfacce.Count - 1)
            ReDim SdVar(interfacce.Count - 1)
            'ricava Sd dalle interfacce
            For i = 0 To interfacce.Count - 1
                SdPrec(i) = interfacce(i).Sd
            Next


            For Mese = 1 To 12

                If Mese <= 3 Then meseCal = Mese + 9 Else meseCal = Mese - 3
                D1 = 1

                ' For each month, this repeats the month calculation and resets Sd from the
                ' saturation percentage until the summed Sd change is 0.01 or less; there is
                ' no pass limit. D1 = 1 forces a first pass. meseCal is the calendar month that
                ' calcCondMese writes for Mese.
                Do While D1 > 0.01
                    calcCondMese(Mese)

                    For i = 0 To interfacce.Count - 1
                        'calcola Sd corrente
                        SdVar(i) = interfacce.Item(i).Sd
                        If interfacce.Item(i).bMuVar = 1 Then 'se ho un materiale che ha mu dipendente dall'umidità
                            urPerc = 100 * interfacce.Item(i).Press(meseCal) / interfacce.Item(i).PressS(meseCal) 'percentuale di saturazione
                            ' A sublayer takes its share of the layer's Sd, in proportion to its thickness.
                            SdVar(i) = parete.materiali.Item(interfacce.Item(i).indMat - 1).SdVar(urPerc) * interfacce.Item(i).spess / parete.materiali.Item(interfacce.Item(i).indMat - 1).spess
                            interfacce.Item(i).Sd = SdVar(i)
                        End If
                    Next

                    ' After the first pass, the distance reflects the change made by the SdVar
                    ' update.
                    D1 = dist(SdVar, SdPrec)

                    For j = 0 To interfacce.Count - 1
                        SdPrec(j) = SdVar(j)
                    Next
                Loop
            Next Mese

        Else

            'non sono presenti materiali con mu variabile: basta un giro
            For Mese = 1 To 12
                ' Months 1..12 in order, from October to September, because each month's Ma builds
                ' on the previous one.
                calcCondMese(Mese)
            Next
        End If

        mMaMax = 0
        mBanno = True
        For Each inter In interfacce
            For Mese = 1 To 12
                If mMaMax < inter.Ma(Mese) Then
                    mMaMax = inter.Ma(Mese)
                End If
            Next
            ' Ma(12) is the September value, the end of the cycle; any leftover condensate clears
            ' bAnno.
            If inter.Ma(12) > 0 Then mBanno = False
        Next

        If mMaMax > 0 Then
            parete.bCond = True
        Else
            parete.bCond = False
        End If
    End Sub

    ReadOnly Property bAnno As Boolean
        Get
            Return mBanno
        End Get
    End Property

End Class

''' <summary>
''' One slice of the wall, together with its monthly thermal and vapour state.
''' </summary>
Class clsInterfaccia
    Public Sd As Double
    Public Res As Double
    Public spess As Double
    Public bMuVar As Byte
    Public indMat As Integer
    ''' <summary>
    ''' pCond = 1 marks an interface held at saturation. It persists between months until its
    ''' condensate mass reaches zero.
    ''' </summary>
    Public pCond As Byte = 0
    Public bCond As Boolean = False
    ''' <summary>
    ''' Set to days times Ma/Gc in the month the condensate clears.
    ''' </summary>
    Public t1 As Byte

    Default Public Property Temp(ByVal Index As Integer) As Double
        Get
            Return mTemp(Index)
        End Get
        Set(ByVal Value As Double)
            mTemp(Index) = Value
        End Set
    End Property

    ''' <summary>
    ''' Indexed by calendar month 1..12.
    ''' </summary>
    Private mTemp(12) As Double 'vettore delle temperature
    Private mPress(12) As Double 'vettore delle pressioni di vapore
    Private mPressS(12) As Double 'vettore delle tensioni di vapore saturo
    ''' <summary>
    ''' Ma and Gc are indexed by month count 0..120. Slot 0 holds only the initial seed.
    ''' </summary>
    Private mMa(120) As Double
    Private mGc(120) As Double

    Public Property Press(ByVal Index As Integer) As Double
        Get
            Return mPress(Index)
        End Get
        Set(ByVal Value As Double)
            mPress(Index) = Value
        End Set
    End Property

    Public Property PressS(ByVal Index As Integer) As Double
        Get
            Return mPressS(Index)
        End Get
        Set(ByVal Value As Double)
            mPressS(Index) = Value
        End Set
    End Property

    Public Property Ma(ByVal Index As Integer) As Double
        Get
            Return mMa(Index)
        End Get
        Set(ByVal Value As Double)
            mMa(Index) = Value
        End Set
    End Property

    Public Property Gc(ByVal Index As Integer) As Double
        Get
            Return mGc(Index)
        End Get
        Set(ByVal Value As Double)
            mGc(Index) = Value
        End Set
    End Property
End Class
''' <summary>
''' Calcola le temperature sulla superficie esterna ed interna della mezzeria della parete considerata
''' </summary>
''' <remarks></remarks>
Public Class clsTempEst
    Private mParete As clsParete
    ''' <summary>
    ''' Hours 1..24; slot 0 copies hour 24 so callers can read an hour earlier at hour 1.
    ''' </summary>
    Private mTsupEst(24) As Double
    Private mTsupInt(24) As Double

    ReadOnly Property fa As Double
        Get
            Return mParete.Fest
        End Get
    End Property

    ReadOnly Property phi As Double
        Get
            Return mParete.phiEst
        End Get
    End Property

    Property orient As Integer
        Get
            Return mParete.orient
        End Get
        Set(ByVal value As Integer)
            ' Writes through to the wall and recomputes both 24-hour arrays. bIrr and alpha behave
            ' the same way.
            mParete.orient = value
            calcTE()
        End Set
    End Property

    Property bIrr As Byte
        Get
            Return mParete.bIrr
        End Get
        Set(ByVal value As Byte)
            mParete.bIrr = value
            calcTE()
        End Set
    End Property

    Property alpha As Double
        Get
            Return mParete.alpha
        End Get
        Set(ByVal value As Double)
            mParete.alpha = value
            calcTE()
        End Set
    End Property

    Default ReadOnly Property TsupEst(ByVal Index As Integer) As Double
        Get
            Return mTsupEst(Index)
        End Get
    End Property
    ReadOnly Property TsupInt(ByVal Index As Integer) As Double
        Get
            Return mTsupInt(Index)
        End Get
    End Property

    Private Sub calcTE()
        Dim mor, ora, sfasOre As Integer
        Dim Tma As Double = 0
        'calcola le temperature esterne e applica l'effetto 
        'della radiazione solare per il corrispondente orientamento
        For mor = 1 To 24

            ' Outer air temperature plus bIrr*alpha times the hourly irradiance for the wall's
            ' orientation, divided by 13.5. bIrr = 0 drops the solar term.
            mTsupEst(mor) = prog.clima.tempOraEst(mor) + mParete.bIrr * mParete.alpha * prog.clima.irrOra(mor, mParete.orient) / 13.5

            Tma = Tma + mTsupEst(mor)
        Next

        Tma = Tma / 24.0#
        ' Rounds phiEst to the nearest hour, half up. Example: 9.6 gives 10.
        sfasOre = Fix(mParete.phiEst)

        If mParete.phiEst - sfasOre >= 0.5 Then
            sfasOre = sfasOre + 1
        End If

        ' The inner value follows the outer value from sfasOre hours earlier, its swing about the
        ' mean scaled by Fest. Example: with a shift of 10, hour 3 reads hour 17.
        For mor = 1 To 24
            ora = mor - sfasOre
            If ora < 1 Then
                ora = ora + 24
            End If
            mTsupInt(mor) = Tma + mParete.Fest * (mTsupEst(ora) - Tma)
        Next

        mTsupEst(0) = mTsupEst(24)
        mTsupInt(0) = mTsupInt(24)

    End Sub

    ''' <summary>
    ''' Computes the arrays right away, so the indexers are valid from construction.
    ''' </summary>
    Sub New(ByRef pa As clsParete)
        mParete = pa
        calcTE()
    End Sub

End Class
