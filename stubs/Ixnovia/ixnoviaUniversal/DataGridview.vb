' Kleiner funktionierender Ersatz für das Steuerelement "DataGridview" der Hilfsbibliothek des Herstellers (ixnoviaUniversal):
' ein DataGridView, das Kombinationsfeld-Zellen auf Wunsch schon beim ersten Klick aufklappt.
Namespace ixnoviaUniversal
    Public Class DataGridview
        Inherits System.Windows.Forms.DataGridView

        ''' <summary>True: ein Klick in eine Kombinationsfeld-Zelle beginnt die Bearbeitung und klappt die Liste auf.</summary>
        Public Property OpenCombosOnCellMouseClick As Boolean

        Protected Overrides Sub OnCellMouseClick(e As DataGridViewCellMouseEventArgs)
            MyBase.OnCellMouseClick(e)
            If Not OpenCombosOnCellMouseClick OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim Cell = Rows(e.RowIndex).Cells(e.ColumnIndex)
            If TypeOf Cell IsNot DataGridViewComboBoxCell OrElse Cell.ReadOnly Then Return
            CurrentCell = Cell
            If BeginEdit(True) AndAlso TypeOf EditingControl Is ComboBox Then
                DirectCast(EditingControl, ComboBox).DroppedDown = True
            End If
        End Sub
    End Class
End Namespace
