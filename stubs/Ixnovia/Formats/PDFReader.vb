' Kleiner funktionierender Ersatz für den PDF-Leser des Herstellers (Ixnovia.Formats.PDF.Reader):
' liest die Wörter einer PDF-Datei mit PdfPig und fasst sie zu Zeilen zusammen.
' Positionen in Punkten von links oben; Top eines Wortes = Grundlinie minus Schriftgröße,
' damit alle Wörter einer gedruckten Zeile dasselbe Top haben.
Imports UglyToad.PdfPig

Namespace Ixnovia.Formats.PDF.Reader

    Public Class PDFReader
        Implements IDisposable

        Public ReadOnly Property PDFs As New List(Of PDF)

        ''' <summary>Liest die Datei vollständig ein und schließt sie gleich wieder; wirft, wenn sie fehlt oder unlesbar ist.</summary>
        Public Sub AddPDF(ByVal FileName As String, ByVal Password As String)
            Dim Options As New ParsingOptions
            If Not String.IsNullOrEmpty(Password) Then Options.Password = Password
            Dim Doc As New PDF With {.PDFFileName = FileName}
            Using Document As PdfDocument = PdfDocument.Open(File.ReadAllBytes(FileName), Options)
                For Each Page As Content.Page In Document.GetPages()
                    Doc.Pages.Add(New PDFPage(Doc, Page))
                Next
            End Using
            PDFs.Add(Doc)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            PDFs.Clear()
        End Sub
    End Class

    Public Class PDF
        Public Property PDFFileName As String
        Public ReadOnly Property Pages As New List(Of PDFPage)
    End Class

    Public Class PDFPage
        Public ReadOnly Property PDF As PDF
        ''' <summary>Alle Wörter der Seite.</summary>
        Public ReadOnly Property WordItems As New List(Of PDFWordItem)
        ''' <summary>Zeilen über die ganze Seitenbreite, von oben nach unten.</summary>
        Public ReadOnly Property Lines As New List(Of PDFLine)

        Friend Sub New(ByVal Owner As PDF, ByVal Page As Content.Page)
            PDF = Owner
            For Each Word As Content.Word In Page.GetWords()
                If String.IsNullOrWhiteSpace(Word.Text) Then Continue For
                Dim Size As Double = Word.Letters(0).PointSize
                WordItems.Add(New PDFWordItem With {.Text = Word.Text,
                                                    .Left = CDec(Math.Round(Word.BoundingBox.Left, 3)),
                                                    .Width = CDec(Math.Round(Word.BoundingBox.Width, 3)),
                                                    .Top = CDec(Math.Round(Page.Height - Word.Letters(0).StartBaseLine.Y - Size, 3)),
                                                    .Height = CDec(Math.Round(Size, 3))})
            Next
            'Ein Wort gehört zur Zeile, wenn seine senkrechte Mitte innerhalb der Zeile liegt
            Dim Line As PDFLine = Nothing
            For Each Word As PDFWordItem In WordItems.OrderBy(Function(w) w.Top)
                If Line Is Nothing OrElse Word.Top + Word.Height / 2 > Line.LowerBound Then
                    Line = New PDFLine With {.UpperBound = Word.Top}
                    Lines.Add(Line)
                End If
                Line.Items.Add(Word)
                Line.LowerBound = Math.Max(Line.LowerBound, Word.Top + Word.Height)
            Next
            For Each Line In Lines
                Line.Items.Sort(Function(a, b) a.Left.CompareTo(b.Left))
            Next
        End Sub
    End Class

    Public Class PDFLine
        ''' <summary>Wörter der Zeile, von links nach rechts.</summary>
        Public ReadOnly Property Items As New List(Of PDFLineItem)
        ''' <summary>Oberkante (kleinstes Top) und Unterkante (größtes Top + Höhe) der Wörter.</summary>
        Public Property UpperBound As Decimal
        Public Property LowerBound As Decimal

        Public ReadOnly Property Top As Decimal
            Get
                Return UpperBound
            End Get
        End Property

        Public ReadOnly Property AllItemsTextToString As String
            Get
                Return String.Join(" ", Items.Select(Function(i) i.Text))
            End Get
        End Property
    End Class

    Public Class PDFLineItem
        Public Property Text As String
        Public Property Left As Decimal
    End Class

    ''' <summary>Ein Wort (Folge nicht leerer Zeichen); zugleich Element seiner Zeile.</summary>
    Public Class PDFWordItem
        Inherits PDFLineItem
        Public Property Top As Decimal
        Public Property Width As Decimal
        Friend Property Height As Decimal
    End Class

End Namespace

Namespace Ixnovia.Formats.PDF.Reader.V2
    'Wird nur importiert (frmSettlementReports.vb), kein Mitglied wird benutzt
    Friend Module V2
    End Module
End Namespace
