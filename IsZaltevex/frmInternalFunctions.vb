''' <summary>
''' Shows internal switches and inspection views for an IsZaltevexBase instance and its session. The
''' constructor stores the instance and its session, binds the debug import folder box to the
''' session's mandate settings and raises imperator mode activation. The Shown handler copies the
''' stored flags into the check boxes, and each check box handler writes its state back. Closing
''' raises imperator mode deactivation unless the hold button was used, and _DoEvents stops the
''' licence handler from reacting while code sets that box.
''' </summary>
Friend Class frmInternalFunctions
    Private _IsZaltevex As IsZaltevexBase = Nothing
    Private _Session As IsZaltevexSession = Nothing
    ''' <summary>
    ''' Guards chkIgnoreLicence_CheckedChanged so that code setting the box only mirrors the licence
    ''' flag instead of flipping it.
    ''' </summary>
    Private _DoEvents As Boolean = True
    ''' <summary>
    ''' Read in FormClosing; closing through the window's own close box keeps the default True, so
    ''' deactivation is raised then too.
    ''' </summary>
    Private _RaiseImperatorModusDeactivatedEvent As Boolean = True

    Friend Sub New(ByVal value As IsZaltevexBase)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        TopLevel = True
        CenterToScreen()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        _IsZaltevex = value
        _Session = _IsZaltevex.Session
        SetDataBindingAndShowControls()
        ' Raised once the controls are set up; FormClosing raises the matching deactivation.
        _IsZaltevex.OnImperatorModusActivated()
    End Sub
    Private Sub SetDataBindingAndShowControls()

        ' Hidden first so that without a session the folder controls stay hidden and no binding is
        ' made.
        LabelDebugImportFolder.Visible = False
        TextBoxDebugImportFolder.Visible = False
        If _Session IsNot Nothing Then
            LabelDebugImportFolder.Visible = True
            TextBoxDebugImportFolder.Visible = True
            With TextBoxDebugImportFolder.DataBindings
                ' Cleared before adding, since a second binding to the same "Text" property would
                ' throw.
                .Clear()
                .Add("Text", _Session.DataSet.tabMandateSettings, "DebugImportFolder")
            End With
        End If
    End Sub
    Private Sub frmInternalFunctions_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
        ' Events are suppressed so this assignment only shows the stored flag rather than toggling
        ' it through the handler.
        _DoEvents = False
        chkIgnoreLicence.Checked = _IsZaltevex.Licence.IsToIgnore
        _DoEvents = True
        If _IsZaltevex IsNot Nothing Then
            CheckBoxDoNoDeleteFTPFiles.Checked = _IsZaltevex.DoNoDeleteFTPFiles
            CheckBoxCreateSettlementFileReadLog.Checked = _IsZaltevex.CreateSettlementFileReadLog
        End If
        If _Session IsNot Nothing Then
            CheckBoxLogDatevCalls.Checked = _Session.LogDatevCalls
        End If
        LabelDatebasePath.Text = _IsZaltevex.DataPath
    End Sub
    Private Sub ButtonShowBaseDataSet_Click(sender As System.Object, e As System.EventArgs) Handles ButtonShowBaseDataSet.Click
        Dim f As New frmInternalTables(_IsZaltevex.DataSet)
        ' A modal dialog is not disposed when it closes, so Close and Dispose follow ShowDialog to
        ' release it.
        f.ShowDialog()
        f.Close()
        f.Dispose()
    End Sub
    Private Sub ButtonShowSessionDataset_Click(sender As System.Object, e As System.EventArgs) Handles ButtonShowSessionDataset.Click
        If _Session IsNot Nothing Then
            Dim f As New frmInternalTables(_Session.DataSet)
            f.ShowDialog()
            f.Close()
            f.Dispose()
        Else
            ' Without a session there is no session dataset to show, so a message is shown
            ' instead.
            _IsZaltevex.Messenger.Message(929).Show()
        End If
    End Sub
    Private Sub CheckBoxLogDatevCalls_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBoxLogDatevCalls.CheckedChanged
        If _Session IsNot Nothing Then
            _Session.LogDatevCalls = CheckBoxLogDatevCalls.Checked
        End If
    End Sub
    Private Sub CheckBoxDoNoDeleteFTPFiles_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBoxDoNoDeleteFTPFiles.CheckedChanged
        If _IsZaltevex IsNot Nothing Then
            _IsZaltevex.DoNoDeleteFTPFiles = CheckBoxDoNoDeleteFTPFiles.Checked
        End If
    End Sub

    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        _RaiseImperatorModusDeactivatedEvent = True
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub ButtonOKHoldImperator_Click(sender As System.Object, e As System.EventArgs) Handles ButtonOKHoldImperator.Click
        ' Closing this way leaves imperator mode active, because FormClosing then skips
        ' OnImperatorModusDeactivated.
        _RaiseImperatorModusDeactivatedEvent = False
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub chkIgnoreLicence_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkIgnoreLicence.CheckedChanged
        If _DoEvents Then
            _DoEvents = False
            ' The stored flag is inverted and the box is then reset to it while events are off.
            ' For example, a False flag with the box just checked becomes True and the box stays
            ' checked, so the box and the flag stay in step.
            _IsZaltevex.Licence.IsToIgnore = Not _IsZaltevex.Licence.IsToIgnore
            chkIgnoreLicence.Checked = _IsZaltevex.Licence.IsToIgnore
            _DoEvents = True
        End If

    End Sub
    Private Sub ButtonUnlockXMLFiles_Click(sender As System.Object, e As System.EventArgs)
        _IsZaltevex.XMLUnlock()
        _IsZaltevex.Messenger.Message(780).Show()
    End Sub
    Private Sub CheckBoxCreateSettlementFileReadLog_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBoxCreateSettlementFileReadLog.CheckedChanged
        If _IsZaltevex IsNot Nothing Then
            _IsZaltevex.CreateSettlementFileReadLog = CheckBoxCreateSettlementFileReadLog.Checked
        End If
    End Sub
    Private Sub frmInternalFunctions_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close path, and only the hold button clears this flag.
        If _RaiseImperatorModusDeactivatedEvent Then
            _IsZaltevex.OnImperatorModusDeactivated()
        End If
    End Sub
    Private Sub ButtonTest_Click(sender As System.Object, e As System.EventArgs) Handles ButtonTest.Click
        MsgBox("Derzeit ohne Funktion")
    End Sub


End Class
