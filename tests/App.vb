Imports System.Threading
Imports it.anit.base
Imports Thermophon

''' <summary>
''' Starts the program's own parts once for the tests, as My.Application does (the databases
''' through modIO.impostaDBci, then the main window through modCom.avviaSoftware), on one UI
''' thread with its message loop. Message boxes the code shows are answered by a timer that
''' records their text.
''' </summary>
Public Module App
    Public messaggi As New List(Of String)
    Public messaggiAvvio As String()
    Public risposta As DialogResult = DialogResult.Cancel
    ''' <summary>The path typed into the next file dialog (Mono's own), which is then confirmed.</summary>
    Public fileDialogo As String
    ''' <summary>The buttons to press, in turn, in frmSalvaProgToArch.</summary>
    Public risposteArchivio As New Queue(Of String)
    ''' <summary>Actions run in turn, each on the next visible form of its type (dialogs shown with ShowDialog wait for them).</summary>
    Public azioni As New Queue(Of KeyValuePair(Of Type, Action(Of Form)))
    ''' <summary>The first error an action raised; ui throws it.</summary>
    Private erroreAzione As Exception
    Private ctl As Control
    Private WithEvents tmr As System.Windows.Forms.Timer

    Public ReadOnly Property main As frmMainThermophon
        Get
            Return Thermophon.My.MyProject.Forms.frmMainThermophon
        End Get
    End Property

    ''' <summary>Runs a on the UI thread and hands back its exception, if any.</summary>
    Public Sub ui(ByVal a As Action)
        If ctl Is Nothing Then
            Dim pronto As New ManualResetEvent(False)
            Dim t As New Thread(Sub()
                                    ctl = New Control
                                    ctl.CreateControl()
                                    Dim h = ctl.Handle
                                    tmr = New System.Windows.Forms.Timer With {.Interval = 50, .Enabled = True}
                                    modIO.impostaDBci()
                                    modCom.avviaSoftware(0)
                                    messaggiAvvio = messaggi.ToArray
                                    pronto.Set()
                                    Application.Run()
                                End Sub)
            t.IsBackground = True
            t.SetApartmentState(ApartmentState.STA)
            t.Start()
            pronto.WaitOne()
        End If
        Dim errore As Exception = Nothing
        ctl.Invoke(Sub()
                       Try
                           a()
                       Catch ex As Exception
                           errore = ex
                       End Try
                   End Sub)
        If erroreAzione IsNot Nothing Then errore = erroreAzione
        erroreAzione = Nothing
        If errore IsNot Nothing Then Throw New Exception(errore.Message, errore)
    End Sub

    ''' <summary>Queues a, to be run on the next visible form of type T.</summary>
    Public Sub quando(Of T As Form)(ByVal a As Action(Of T))
        azioni.Enqueue(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) a(CType(f, T))))
    End Sub

    ''' <summary>A click on a node of the main window's tree, through its handler.</summary>
    Public Sub clic(ByVal nd As TreeNode)
        Dim m = GetType(frmMainThermophon).GetMethod("trvProg_NodeMouseClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        m.Invoke(main, {main.trvProg, New TreeNodeMouseClickEventArgs(nd, MouseButtons.Left, 1, 0, 0)})
    End Sub

    Private Sub tmr_Tick(sender As Object, e As EventArgs) Handles tmr.Tick
        For Each f As Form In Application.OpenForms
            If f.GetType.Name = "MessageBoxForm" AndAlso f.Visible Then
                Dim fi = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                messaggi.Add(If(fi Is Nothing, f.Text, CStr(fi.GetValue(f))))
                f.DialogResult = risposta
                Exit For
            End If
            If TypeOf f Is frmSalvaProgToArch AndAlso f.Visible AndAlso risposteArchivio.Count > 0 Then
                CType(f.Controls(risposteArchivio.Dequeue), Button).PerformClick()
                Exit For
            End If
            If azioni.Count > 0 AndAlso f.Visible AndAlso f.GetType Is azioni.Peek.Key Then
                ' Posted, not run here: the timer ticks no more until this handler returns, and
                ' the action may open a dialog of its own.
                Dim a = azioni.Dequeue.Value
                f.BeginInvoke(Sub()
                                  Try
                                      a(f)
                                  Catch ex As Exception
                                      If erroreAzione Is Nothing Then erroreAzione = ex
                                      azioni.Clear()
                                      f.Close()
                                  End Try
                              End Sub)
                Exit For
            End If
            If f.GetType.Name = "DialogForm" AndAlso f.Visible AndAlso fileDialogo IsNot Nothing Then
                Dim ctls = f.Controls.Cast(Of Control).ToList
                ctls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileDialogo
                fileDialogo = Nothing
                ctls.OfType(Of Button).First(Function(b) b.Text = "Open" Or b.Text = "Save").PerformClick()
                Exit For
            End If
        Next
    End Sub
End Module
