' Shows a given DataSet one table at a time: the constructor loads the table names, sorted, into
' the combo box, and once the form is shown each selection binds the matching table to the grid.
Option Explicit On
Option Strict On

Public Class frmInternalTables
    Dim MyDataSetToShow As DataSet = Nothing
    ''' <summary>
    ''' Stays False until Shown, so selection changes raised while the form is being built don't
    ''' bind the grid.
    ''' </summary>
    Dim fShown As Boolean = False
    Friend Sub New(ByVal DataSetToShow As DataSet)
        InitializeComponent()
        MyDataSetToShow = DataSetToShow
        Dim AL As New Collections.ArrayList
        Dim Cnt As Int32 = -1
        For Each TMPDT As DataTable In MyDataSetToShow.Tables
            Cnt += 1
            AL.Add(TMPDT.TableName)
        Next

        ' The first name in sorted order becomes the initial selection.
        AL.Sort()
        Me.ToolStripComboBoxTables.ComboBox.DataSource = AL
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub frmInternalTables_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        fShown = True
        ' If the DataSet has no tables, nothing is selected and the grid stays unbound.
        If Me.ToolStripComboBoxTables.ComboBox.SelectedItem IsNot Nothing Then
            ToolStripComboBoxTables_SelectedIndexChanged(Me.ToolStripComboBoxTables, EventArgs.Empty)
        End If
    End Sub

    Private Sub ToolStripComboBoxTables_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBoxTables.SelectedIndexChanged
        If fShown Then
            Me.DataGridView1.ShowRowErrors = True
            Me.DataGridView1.RowTemplate.MinimumHeight = 25
            ' The table is found by the name text shown in the combo box.
            Me.DataGridView1.DataSource = MyDataSetToShow.Tables(Me.ToolStripComboBoxTables.ComboBox.SelectedItem.ToString)
            Me.DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        End If
    End Sub
End Class
