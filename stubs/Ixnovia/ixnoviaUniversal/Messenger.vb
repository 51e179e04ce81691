' Kleiner funktionierender Ersatz für den Teil "Messenger" der Hilfsbibliothek des Herstellers (ixnoviaUniversal):
' liest die Meldungsdatei und zeigt Meldungen als MsgBox an.
' Dateiformat: <Messages><Message ID="807" Buttons="YesNoCancel" Icon="Question" Title="Lizenz">Text mit {0}</Message>...</Messages>
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports System.Xml.Linq

Namespace ixnoviaUniversal
    Public Class Messenger
        Private Const DEFAULTTITLE As String = "IsZaltevex"

        ''' <summary>Testnaht: liegt hier eine Antwort, gibt Show sie zurück, ohne ein Meldungsfenster zu zeigen.</summary>
        Public Shared ReadOnly Answers As New Queue(Of MsgBoxResult)
        ''' <summary>Testnaht: jedes Show (angezeigt oder beantwortet) hängt "&lt;id&gt;: &lt;Text&gt;" an.</summary>
        Public Shared ReadOnly ShownMessages As New List(Of String)
        ''' <summary>Testnaht: ohne vorliegende Antwort wirft Show, statt ein Meldungsfenster zu zeigen.</summary>
        Public Shared Property Unattended As Boolean

        Private ReadOnly _Messages As New Dictionary(Of Integer, MessageItem)

        Public Sub New()
        End Sub

        ''' <summary>Liest die Meldungsdatei; wirft bei jedem Fehler (Datei, XML, unbekannte Buttons/Icon-Werte).</summary>
        Public Sub LoadMessageFile(fullPath As String)
            Dim Doc = XDocument.Load(fullPath)
            Dim Loaded As New Dictionary(Of Integer, MessageItem)
            For Each Element In Doc.Root.Elements("Message")
                Dim ID = Integer.Parse(Element.@ID, CultureInfo.InvariantCulture)
                Dim Buttons As MsgBoxStyle
                Select Case If(Element.@Buttons, "OK")
                    Case "OK" : Buttons = MsgBoxStyle.OkOnly
                    Case "OKCancel" : Buttons = MsgBoxStyle.OkCancel
                    Case "YesNo" : Buttons = MsgBoxStyle.YesNo
                    Case "YesNoCancel" : Buttons = MsgBoxStyle.YesNoCancel
                    Case Else : Throw New FormatException("Meldung " & ID & ": unbekannte Buttons """ & Element.@Buttons & """.")
                End Select
                Dim Icon As MsgBoxStyle
                Select Case If(Element.@Icon, "Information")
                    Case "Information" : Icon = MsgBoxStyle.Information
                    Case "Exclamation" : Icon = MsgBoxStyle.Exclamation
                    Case "Critical" : Icon = MsgBoxStyle.Critical
                    Case "Question" : Icon = MsgBoxStyle.Question
                    Case Else : Throw New FormatException("Meldung " & ID & ": unbekanntes Icon """ & Element.@Icon & """.")
                End Select
                ' Der XML-Leser macht aus jedem Zeilenumbruch ein LF.
                Dim Text = Element.Value.Trim.Replace(vbLf, Environment.NewLine)
                Loaded(ID) = New MessageItem(ID, Text, Buttons Or Icon, If(Element.@Title, DEFAULTTITLE))
            Next
            _Messages.Clear()
            For Each Item In Loaded
                _Messages.Add(Item.Key, Item.Value)
            Next
        End Sub

        ''' <summary>Unbekannte IDs liefern die Ersatzmeldung "Meldung {id}" mit OK.</summary>
        Public Function Message(ID As Integer) As MessageItem
            Dim Item As MessageItem = Nothing
            If _Messages.TryGetValue(ID, Item) Then Return Item
            Return New MessageItem(ID, "Meldung " & ID, MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, DEFAULTTITLE)
        End Function

        Public Class MessageItem
            Private ReadOnly _ID As Integer
            Private ReadOnly _Text As String
            Private ReadOnly _Style As MsgBoxStyle
            Private ReadOnly _Title As String

            Friend Sub New(ID As Integer, Text As String, Style As MsgBoxStyle, Title As String)
                _ID = ID
                _Text = Text
                _Style = Style
                _Title = Title
            End Sub

            ''' <summary>Setzt {0}, {1}, ... ein; fehlende Parameter und Nothing werden zu "", überzählige ignoriert.</summary>
            Public Function Text(ParamArray Params() As String) As String
                Return Regex.Replace(_Text, "\{(\d+)\}",
                    Function(m)
                        Dim Index As Integer
                        If Params Is Nothing OrElse Not Integer.TryParse(m.Groups(1).Value, Index) OrElse Index >= Params.Length Then Return ""
                        Return If(Params(Index), "")
                    End Function)
            End Function

            Public Function Show(ParamArray Params() As String) As MsgBoxResult
                Dim Formatted = Text(Params)
                ShownMessages.Add(_ID & ": " & Formatted)
                If Answers.Count > 0 Then Return Answers.Dequeue()
                If Unattended Then Throw New InvalidOperationException("Unbeantwortete Meldung " & Formatted)
                Return MsgBox(Formatted, _Style, _Title)
            End Function
        End Class
    End Class
End Namespace
