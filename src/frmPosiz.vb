''' <summary>
''' Picker dialog: each clickable label over the section picture carries its position number in Tag,
''' and a click turns it into orient, bSupI and bSupE.
''' </summary>
Public Class frmPosiz

    'orient = 0 era #
    '1 = verso il basso
    '-1 = verso l'alto
    'bSupE = supporti ed eliminazioni:
    '- 0 = come da file
    '- 1 = nessun ponte termico (valido per qualsiasi orientamento) Elimina solo connessione con Esterno
    '- 2 = solo ponti termici colonna e superiore
    '- 3 = solo ponti termici inferiori ed angolare (orientamento verso basso o alto)
    '- 4 = solo ponti termici laterali  (orientamento verso basso o alto)
    'bSupI = supporti ed eliminazioni LINEA INTERMEDIA:
    '- 0 = come da file
    '- 1 = Elimina ponti termici intermedi
    '- 2 = metà della colonna
    Public orient As Integer
    Public bSupE As Byte
    Public bSupI As Byte

    Public Sub New()
        InitializeComponent()
        modGraf.colForm(Me)
    End Sub

    Private Sub lblPos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPos1.Click, lblPos2.Click, lblPos3.Click, lblPos4.Click, lblPos9.Click, lblPos8.Click, lblPos7.Click, lblPos6.Click, lblPos5.Click, lblPos11.Click, lblPos10.Click, lblPos14.Click, lblPos13.Click, lblPos12.Click, lblPos15.Click, lblPos16.Click, lblPos17.Click
        Dim l As Label
        l = CType(sender, Label)
        ' Tags are the strings "1" to "17"; a tag outside that range matches no case and leaves
        ' the three fields unchanged.
        Select Case CByte(l.Tag)
            Case 1
                orient = 1
                bSupI = 0
                bSupE = 0
            Case 2
                orient = 1
                bSupI = 0
                bSupE = 1
            Case 3
                orient = 1
                bSupI = 0
                bSupE = 2
            Case 4
                orient = 1
                bSupI = 0
                bSupE = 4
            Case 5
                orient = 1
                bSupI = 1
                bSupE = 2
            Case 6
                orient = 1
                bSupI = 1
                bSupE = 4
            Case 7
                orient = 0
                bSupI = 0
                bSupE = 1
            Case 8
                orient = 0
                bSupI = 0
                bSupE = 4
            Case 9
                orient = 0
                bSupI = 1
                bSupE = 4
            Case 10
                orient = -1
                bSupI = 0
                bSupE = 1
            Case 11
                orient = -1
                bSupI = 0
                bSupE = 3
            ' Same values as tag 11.
            Case 12
                orient = -1
                bSupI = 0
                bSupE = 3
            Case 13
                orient = -1
                bSupI = 0
                bSupE = 4
            Case 14
                orient = -1
                bSupI = 1
                bSupE = 2
            Case 15
                orient = -1
                bSupI = 1
                bSupE = 3
            Case 16
                orient = -1
                bSupI = 1
                bSupE = 4
            ' Only position that sets orient to -2, so code reading orient must handle that value.
            Case 17
                orient = -2
                bSupI = 0
                bSupE = 0
        End Select

        ' Setting DialogResult ends ShowDialog without disposing the form, so the caller can still
        ' read the fields (Mono leaves the main window disabled when a modal form is only hidden).
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub frmPosiz_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
End Class
