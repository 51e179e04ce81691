''' <summary>
''' Allgemeine Hilfsfunktionen des Programms.
''' </summary>
Friend Module Universal

    ''' <summary>
    ''' Name of the column the control is bound to: the data member of its first data binding,
    ''' or "" when it has none. A DataGridViewCell (SettlementReports.Validate) gives the
    ''' DataPropertyName of its column.
    ''' </summary>
    Friend Function GetControlDataProperty(Control As Object) As String
        If TypeOf Control Is DataGridViewCell Then
            Return CType(Control, DataGridViewCell).OwningColumn.DataPropertyName
        End If
        Dim ctrl As Control = TryCast(Control, Control)
        If ctrl Is Nothing OrElse ctrl.DataBindings.Count = 0 Then
            Return ""
        End If
        Return ctrl.DataBindings(0).BindingMemberInfo.BindingField
    End Function

    ''' <summary>
    ''' Called before the work folder is emptied (IsZaltevexSession.ClearForImport). PDFs are
    ''' handed to the viewer of the system with Process.Start and the program keeps no handle or
    ''' process of its own on them; the PDF reader closes its file after reading. So there is
    ''' nothing here to close: a file that an outside viewer still holds makes the following
    ''' delete fail.
    ''' </summary>
    Friend Sub CloseALLPDFs()
    End Sub

    ''' <summary>
    ''' Same for the log files: they are written and closed by the program (IsZaltevexLog,
    ''' Billing) and then opened with Process.Start. The program holds none of them open.
    ''' </summary>
    Friend Sub CloseALLLogs()
    End Sub

End Module
