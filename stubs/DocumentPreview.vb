' Stand-in for MigraDoc.Rendering.Forms.DocumentPreview and its Zoom enum, MigraDoc's Windows Forms
' preview control, which MigraDocCore does not ship. It reads the document from DDL with
' MigraDocCore's DdlReader and lays it out with MigraDocCore's DocumentRenderer, so Document,
' Renderer and the page count are the real ones. It does not draw the pages (PdfSharpCore has no
' screen renderer): it paints a plain sheet naming the current page and the page count. It also
' carries merged cells past a gap of MigraDocCore's DdlReader (see Ddl).
Imports System.Drawing
Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Imports MigraDocCore.DocumentObjectModel
Imports MigraDocCore.DocumentObjectModel.IO
Imports MigraDocCore.DocumentObjectModel.Tables
Imports MigraDocCore.Rendering

Namespace Global.MigraDoc.Rendering.Forms

    ''' <summary>
    ''' How the sheet is fitted in the control.
    ''' </summary>
    Public Enum Zoom
        ''' <summary>The sheet fills the control's width.</summary>
        BestFit
        ''' <summary>The whole sheet fits in the control.</summary>
        FullPage
    End Enum

    ''' <summary>
    ''' Preview control: setting Ddl parses and lays out the document; Page moves within the page
    ''' count.
    ''' </summary>
    Public Class DocumentPreview
        Inherits Control

        Private ddlDoc As String = ""
        Private zoomDoc As Zoom = Zoom.BestFit
        Private pag As Integer = 1

        Private doc As Document

        ''' <summary>
        ''' A copy of the document read from Ddl; Nothing until Ddl is set. A PdfDocumentRenderer
        ''' binds the document it renders for good, so each export gets its own copy.
        ''' </summary>
        Public ReadOnly Property Document As Document
            Get
                If doc Is Nothing Then Return Nothing
                Return doc.Clone()
            End Get
        End Property

        ''' <summary>
        ''' The prepared renderer of Document; Nothing until a document is rendered.
        ''' </summary>
        Public ReadOnly Property Renderer As DocumentRenderer

        Public Sub New()
            DoubleBuffered = True
            BackColor = SystemColors.AppWorkspace
        End Sub

        ''' <summary>
        ''' The document as DDL. Setting it parses the text, lays out the pages and shows page 1.
        ''' MigraDocCore 1.3.67's DdlReader fails on MergeRight and MergeDown (nullable fields), so
        ''' they are read as the cell's Comment and set back after reading.
        ''' </summary>
        Public Property Ddl As String
            Get
                Return ddlDoc
            End Get
            Set(ByVal value As String)
                ddlDoc = value
                Dim testo As String = Regex.Replace(value, "Merge(Right|Down) = \d+(\s+Merge(Right|Down) = \d+)?",
                                                    Function(m) "Comment = " & Chr(34) & Regex.Replace(m.Value, "\s+Merge", " Merge") & Chr(34))
                doc = DdlReader.DocumentFromString(testo)
                For Each sez As Section In doc.Sections
                    rimettiUnioni(sez.Elements)
                    For Each hf As HeadersFooters In {sez.Headers, sez.Footers}
                        For Each nome As String In {"Primary", "EvenPage", "FirstPage"}
                            If Not hf.IsNull(nome) Then rimettiUnioni(CType(hf.GetValue(nome), HeaderFooter).Elements)
                        Next
                    Next
                Next
                _Renderer = New DocumentRenderer(doc)
                _Renderer.PrepareDocument()
                Page = 1
            End Set
        End Property

        Public Property Zoom As Zoom
            Get
                Return zoomDoc
            End Get
            Set(ByVal value As Zoom)
                zoomDoc = value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' The page shown, 1-based; a value outside 1 to the page count is clamped.
        ''' </summary>
        Public Property Page As Integer
            Get
                Return pag
            End Get
            Set(ByVal value As Integer)
                pag = Math.Max(1, Math.Min(value, nPagine()))
                Invalidate()
            End Set
        End Property

        Public Sub FirstPage()
            Page = 1
        End Sub

        Public Sub PrevPage()
            Page = pag - 1
        End Sub

        Public Sub NextPage()
            Page = pag + 1
        End Sub

        Public Sub LastPage()
            Page = nPagine()
        End Sub

        ''' <summary>
        ''' Sets MergeRight and MergeDown back from the Comment of each table cell, nested tables
        ''' included.
        ''' </summary>
        Private Sub rimettiUnioni(ByVal elementi As DocumentElements)
            For Each el As DocumentObject In elementi
                If Not TypeOf el Is Table Then Continue For
                For Each riga As Row In CType(el, Table).Rows
                    For Each cel As Cell In riga.Cells
                        If cel.Comment IsNot Nothing AndAlso cel.Comment.StartsWith("Merge") Then
                            For Each m As Match In Regex.Matches(cel.Comment, "Merge(Right|Down) = (\d+)")
                                If m.Groups(1).Value = "Right" Then cel.MergeRight = CInt(m.Groups(2).Value) Else cel.MergeDown = CInt(m.Groups(2).Value)
                            Next
                            cel.Comment = ""
                        End If
                        rimettiUnioni(cel.Elements)
                    Next
                Next
            Next
        End Sub

        ''' <summary>
        ''' Page count of the laid-out document, 1 before any document is set.
        ''' </summary>
        Private Function nPagine() As Integer
            If _Renderer Is Nothing Then Return 1
            Return Math.Max(1, _Renderer.FormattedDocument.PageCount)
        End Function

        ''' <summary>
        ''' Paints an A4-shaped white sheet, fitted by Zoom, with "Pagina n di N" at its top.
        ''' </summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Const margine As Integer = 10
            Dim larg As Single = Width - 2 * margine
            Dim alt As Single = larg * 297 / 210
            If zoomDoc = Zoom.FullPage AndAlso alt > Height - 2 * margine Then
                alt = Height - 2 * margine
                larg = alt * 210 / 297
            End If
            Dim foglio As New RectangleF((Width - larg) / 2, margine, larg, alt)
            e.Graphics.FillRectangle(Brushes.White, foglio)
            e.Graphics.DrawRectangle(Pens.Gray, foglio.X, foglio.Y, foglio.Width, foglio.Height)
            Dim testo As String = "Pagina " & pag & " di " & nPagine()
            Using fmt As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                e.Graphics.DrawString(testo, Font, Brushes.Black, New RectangleF(foglio.X, foglio.Y, foglio.Width, 60), fmt)
            End Using
        End Sub
    End Class

End Namespace
