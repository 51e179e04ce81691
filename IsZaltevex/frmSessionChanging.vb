Option Explicit On

Friend Class frmSessionChanging

    Friend Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.TopLevel = True

        ' Die Instanz erscheint vor allen anderen Objekten in der ziel_App
        Me.TopMost = True

        ' Fenster wird mittig angezeigt
        Me.CenterToScreen()

    End Sub


    ' VB Update ab Okt22, siehe auch Alternativen mit Task.Delay.Wait()
    Private Sub frmSessionChanging_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        ' Queued messages are handled before Sleep blocks the UI thread; closing then always waits
        ' a fixed 500 ms, delaying each switch.
        Application.DoEvents()              'Retour Excel Daten abarbeiten
        Threading.Thread.Sleep(500)     'üblichen Retour-Daten Linkfehler-Nachrichten lesen 

    End Sub


End Class
