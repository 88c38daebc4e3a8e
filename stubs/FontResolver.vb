' Stand-in for the Windows fonts the report names, Arial and Symbol, which Linux does not have.
' PdfSharpCore finds the installed fonts through fontconfig; this resolver sends Arial to Liberation
' Sans (fonts-liberation, metric-compatible with Arial) and Symbol to Wine's Symbol font
' (fonts-wine), whose symbol encoding shows the report's r, l and m as the Greek rho, lambda and mu.
Imports PdfSharpCore.Fonts

''' <summary>
''' PdfSharpCore's font resolver with Arial and Symbol mapped to installed fonts. PdfSharpCore allows
''' one resolver once fonts are in use, so the program sets the shared instance.
''' </summary>
Public Class LinuxFontResolver
    Inherits PdfSharpCore.Utils.FontResolver

    Public Const fileSymbol As String = "/usr/share/wine/fonts/symbol.ttf"
    Public Shared ReadOnly istanza As New LinuxFontResolver

    ''' <summary>
    ''' Adds the Symbol font file, outside fontconfig's folders, to the installed families.
    ''' </summary>
    Shared Sub New()
        SetupFontsFiles({fileSymbol})
    End Sub

    Public Overrides Function ResolveTypeface(ByVal familyName As String, ByVal isBold As Boolean, ByVal isItalic As Boolean) As FontResolverInfo
        If familyName = "Arial" Then familyName = "Liberation Sans"
        Return MyBase.ResolveTypeface(familyName, isBold, isItalic)
    End Function

    ''' <summary>
    ''' The base class reads only the files fontconfig listed, so the Symbol file is read here.
    ''' </summary>
    Public Overrides Function GetFont(ByVal faceFileName As String) As Byte()
        If faceFileName = IO.Path.GetFileName(fileSymbol) Then Return IO.File.ReadAllBytes(fileSymbol)
        Return MyBase.GetFont(faceFileName)
    End Function
End Class
