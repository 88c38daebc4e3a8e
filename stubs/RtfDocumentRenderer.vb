' Stand-in for MigraDoc.RtfRendering.RtfDocumentRenderer, MigraDoc's RTF writer, which MigraDocCore
' does not ship. It is a small RTF writer: the paragraphs of each section (text, formatted text with
' bold, italic, font and sub/superscript, line breaks, alignment and size) and its tables
' (one RTF row per row, the cells' paragraphs, merged cells). Images, headers, footers, fields and
' borders are left out.
Imports System.IO
Imports System.Text
Imports MigraDocCore.DocumentObjectModel
Imports MigraDocCore.DocumentObjectModel.Tables
Imports MigraDocCore.DocumentObjectModel.Visitors

Namespace Global.MigraDoc.RtfRendering

    Public Class RtfDocumentRenderer
        ''' <summary>
        ''' Font names in the order of the RTF font table; the index is the \f number.
        ''' </summary>
        Private fonti As List(Of String)

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Writes document to fileName as RTF. The document is copied and its formats flattened
        ''' (styles, table, row, column and cell formats into each paragraph), so the caller's
        ''' document is not changed. workingDirectory serves images, which are left out.
        ''' </summary>
        Public Sub Render(ByVal document As Document, ByVal fileName As String, ByVal workingDirectory As String)
            Dim doc As Document = document.Clone()
            Call New PdfFlattenVisitor().Visit(doc)
            fonti = New List(Of String) From {"Arial"}
            Dim corpo As New StringBuilder
            For i As Integer = 0 To doc.Sections.Count - 1
                If i > 0 Then corpo.Append("\sect\sectd" & vbCrLf)
                scriviElementi(corpo, doc.Sections(i).Elements, False)
            Next
            Dim rtf As New StringBuilder("{\rtf1\ansi\ansicpg1252\deff0\uc1" & vbCrLf & "{\fonttbl")
            For i As Integer = 0 To fonti.Count - 1
                rtf.Append("{\f" & i & If(fonti(i) = "Symbol", "\ftech\fcharset2 ", "\fnil ") & fonti(i) & ";}")
            Next
            rtf.Append("}" & vbCrLf & corpo.ToString & "}" & vbCrLf)
            File.WriteAllText(fileName, rtf.ToString, Encoding.ASCII)
        End Sub

        ''' <summary>
        ''' Writes the paragraphs and tables of a section or a cell. In a cell (inCella) paragraphs are
        ''' marked \intbl and separated by \par, and the caller closes the last one with \cell.
        ''' </summary>
        Private Sub scriviElementi(ByVal sb As StringBuilder, ByVal elementi As DocumentElements, ByVal inCella As Boolean)
            Dim primo As Boolean = True
            For Each el As DocumentObject In elementi
                If TypeOf el Is Paragraph Then
                    If inCella AndAlso Not primo Then sb.Append("\par" & vbCrLf)
                    scriviParagrafo(sb, CType(el, Paragraph), inCella)
                    If Not inCella Then sb.Append("\par" & vbCrLf)
                    primo = False
                ElseIf TypeOf el Is Table AndAlso Not inCella Then
                    scriviTabella(sb, CType(el, Table))
                End If
            Next
        End Sub

        Private Sub scriviParagrafo(ByVal sb As StringBuilder, ByVal par As Paragraph, ByVal inCella As Boolean)
            sb.Append("\pard\plain")
            If inCella Then sb.Append("\intbl")
            Select Case par.Format.Alignment
                Case ParagraphAlignment.Center : sb.Append("\qc")
                Case ParagraphAlignment.Right : sb.Append("\qr")
                Case ParagraphAlignment.Justify : sb.Append("\qj")
                Case Else : sb.Append("\ql")
            End Select
            sb.Append(formatoFont(par.Format.Font) & " ")
            scriviTesto(sb, par.Elements)
        End Sub

        ''' <summary>
        ''' RTF control words of a font: \f, \fs (half points), \b, \i, \sub, \super. Unset values
        ''' add nothing.
        ''' </summary>
        Private Function formatoFont(ByVal f As Font) As String
            Dim s As String = ""
            If Not f.IsNull("Name") AndAlso f.Name <> "" Then
                If Not fonti.Contains(f.Name) Then fonti.Add(f.Name)
                s &= "\f" & fonti.IndexOf(f.Name)
            End If
            If Not f.IsNull("Size") Then s &= "\fs" & CInt(f.Size.Point * 2)
            If Not f.IsNull("Bold") Then s &= If(f.Bold, "\b", "\b0")
            If Not f.IsNull("Italic") Then s &= If(f.Italic, "\i", "\i0")
            If f.Subscript Then s &= "\sub"
            If f.Superscript Then s &= "\super"
            Return s
        End Function

        Private Sub scriviTesto(ByVal sb As StringBuilder, ByVal elementi As ParagraphElements)
            For Each el As DocumentObject In elementi
                If TypeOf el Is Text Then
                    sb.Append(escape(CType(el, Text).Content))
                ElseIf TypeOf el Is FormattedText Then
                    Dim ft As FormattedText = CType(el, FormattedText)
                    sb.Append("{" & formatoFont(ft.Font) & " ")
                    scriviTesto(sb, ft.Elements)
                    sb.Append("}")
                ElseIf TypeOf el Is Character Then
                    Dim c As Character = CType(el, Character)
                    Dim s As String = " "
                    If c.SymbolName = SymbolName.LineBreak Then s = "\line "
                    For i As Integer = 1 To Math.Max(1, c.Count)
                        sb.Append(s)
                    Next
                End If
            Next
        End Sub

        ''' <summary>
        ''' Each row is a \trowd with one \cellx per cell at the right edge of its (merged) columns.
        ''' A cell merged down opens with \clvmgf and the cells it covers follow with \clvmrg.
        ''' </summary>
        Private Sub scriviTabella(ByVal sb As StringBuilder, ByVal tab As Table)
            Dim sotto As New Dictionary(Of Integer, Integer)
            For r As Integer = 0 To tab.Rows.Count - 1
                Dim riga As Row = tab.Rows(r)
                ' Column of each cell written and whether a cell merged down above covers it.
                Dim celle As New List(Of KeyValuePair(Of Integer, Boolean))
                sb.Append("\trowd\trgaph70")
                Dim x As Double = 0
                Dim c As Integer = 0
                Do While c < tab.Columns.Count
                    Dim cel As Cell = riga.Cells(c)
                    Dim span As Integer = Math.Max(0, cel.MergeRight)
                    For k As Integer = c To Math.Min(c + span, tab.Columns.Count - 1)
                        x += tab.Columns(k).Width.Point
                    Next
                    Dim coperta As Boolean = sotto.ContainsKey(c) AndAlso sotto(c) >= r
                    If coperta Then
                        sb.Append("\clvmrg")
                    ElseIf cel.MergeDown > 0 Then
                        sb.Append("\clvmgf")
                        sotto(c) = r + cel.MergeDown
                    End If
                    sb.Append("\cellx" & CInt(x * 20))
                    celle.Add(New KeyValuePair(Of Integer, Boolean)(c, coperta))
                    c += span + 1
                Loop
                sb.Append(vbCrLf)
                For Each cc As KeyValuePair(Of Integer, Boolean) In celle
                    Dim cel As Cell = riga.Cells(cc.Key)
                    sb.Append("\pard\intbl")
                    If Not cc.Value Then scriviElementi(sb, cel.Elements, True)
                    sb.Append("\cell" & vbCrLf)
                Next
                sb.Append("\row" & vbCrLf)
            Next
            sb.Append("\pard" & vbCrLf)
        End Sub

        ''' <summary>
        ''' Escapes \, { and }; a Latin-1 letter such as à goes as \'e0 (code page 1252), any other
        ''' character past ASCII as \uN? (N signed 16-bit).
        ''' </summary>
        Private Function escape(ByVal testo As String) As String
            Dim sb As New StringBuilder
            For Each ch As Char In testo
                Dim n As Integer = AscW(ch)
                If ch = "\"c OrElse ch = "{"c OrElse ch = "}"c Then
                    sb.Append("\" & ch)
                ElseIf n >= 32 AndAlso n < 128 Then
                    sb.Append(ch)
                ElseIf n >= 160 AndAlso n < 256 Then
                    sb.Append("\'" & Hex(n).ToLower)
                ElseIf n >= 128 Then
                    sb.Append("\u" & If(n > 32767, n - 65536, n) & "?")
                End If
            Next
            Return sb.ToString
        End Function
    End Class

End Namespace
