''' <summary>
''' Main window: mandate selection, the tree of the open mandate with its pages, the menus for
''' mandates, general settings, licence and internal functions, and the progress window that the
''' session's process events drive.
''' </summary>
Friend Class frmMain
  Private WithEvents _Base As IsZaltevexBase
  Private WithEvents _Session As IsZaltevexSession = Nothing
  Private WithEvents _Progress As frmProgress = Nothing
  Private _EmptyForm As frmEmpty = Nothing
  Private _MandateListIsFilling As Boolean = False

  Friend Sub New(Base As IsZaltevexBase)
    InitializeComponent()
    _Base = Base
    Me.Text = _Base.ProductName
    ToolStripMenuItemInternalFunctions.Visible = My.Application.CommandLineArgs.Any(Function(a) a.ToUpper = IsZaltevexBase.CMDLINESHOWIMPERATORLOGON)
    ShowPage(Nothing)
  End Sub
  ''' <summary>
  ''' Init raises SessionChanged(-1) at its end, so the handlers must be in place before.
  ''' Returns False when the program must end; the base is then disposed, which releases the
  ''' database lock (a cancelled start-up runs no Shutdown handler).
  ''' </summary>
  Friend Function InitBase() As Boolean
    Try
      _Base.Init()
    Catch ex As IsZaltevexBase.ConverterInitUserAbortedException
      _Base.Dispose()
      Return False
    Catch ex As IsZaltevexBase.ConverterInitFailedException
      MsgBox(ex.Message, MsgBoxStyle.Critical, _Base.ProductName)
      _Base.Dispose()
      Return False
    End Try
    FillMandateList()
    Return True
  End Function
#Region "Mandanten"
  Private Sub FillMandateList()
    _MandateListIsFilling = True
    With ToolStripComboBoxMandates.ComboBox
      .DataSource = _Base.MandateSelectionListView
      .DisplayMember = "Entry"
      .ValueMember = "MandateID"
      If _Base.Session Is Nothing Then
        .SelectedIndex = -1
      Else
        .SelectedValue = _Base.Session.MandateID
      End If
    End With
    _MandateListIsFilling = False
  End Sub
  Private Sub ToolStripComboBoxMandates_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBoxMandates.SelectedIndexChanged
    If _MandateListIsFilling OrElse ToolStripComboBoxMandates.ComboBox.SelectedValue Is Nothing Then Return
    Dim MandateID = CInt(ToolStripComboBoxMandates.ComboBox.SelectedValue)
    If _Base.Session Is Nothing OrElse _Base.Session.MandateID <> MandateID Then
      OpenMandate(MandateID)
    End If
  End Sub
  Friend Sub OpenMandate(MandateID As Integer)
    Try
      _Base.CreateNewSession(MandateID)
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Exclamation, _Base.ProductName)
    End Try
    ' Ein gesperrter Mandant oder ein Abbruch löst kein SessionChanged aus.
    If _Base.Session Is Nothing OrElse _Base.Session.MandateID <> MandateID Then
      ShowSession()
      FillMandateList()
    End If
  End Sub
  Private Sub ToolStripMenuItemNewMandate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemNewMandate.Click
    Try
      _Base.AddMandate()
    Catch ex As Exception
      ShowMandateRefused(ex)
    End Try
  End Sub
  Private Sub ToolStripMenuItemCopyMandate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemCopyMandate.Click
    Try
      _Base.CopyMandate()
      _Base.Save(False, False)
      FillMandateList()
    Catch ex As Exception
      ShowMandateRefused(ex)
    End Try
  End Sub
  Private Sub ShowMandateRefused(ex As Exception)
    If TypeOf ex Is IsZaltevexBase.ConvertertNoLicenceException Then
      _Base.Messenger.Message(705).Show()
    ElseIf TypeOf ex Is IsZaltevexBase.ConverterLicenceNotValidException Then
      _Base.Messenger.Message(706).Show()
    Else
      _Base.Messenger.Message(702).Show(ex.Message)
    End If
  End Sub
  Private Sub ToolStripMenuItemDeleteMandate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemDeleteMandate.Click
    If _Base.Session Is Nothing Then Return
    Using PasswordBox As New dlgInputBox("Mandant löschen", "Bitte zur Bestätigung das Löschkennwort eingeben:")
      If PasswordBox.ShowDialog(Me) <> DialogResult.OK Then Return
      If PasswordBox.Value <> _Base.GeneralSettings.MandateDeletePassword Then
        _Base.Messenger.Message(701).Show()
        Return
      End If
    End Using
    _Base.DeleteMandate()
    _Base.Save(False, False)
  End Sub
  Private Sub _Base_MandateAdded(MandateID As Integer) Handles _Base.MandateAdded
    FillMandateList()
  End Sub
  Private Sub _Base_MandateListChanged() Handles _Base.MandateListChanged, _Base.MandateDeleted
    FillMandateList()
    SetTitle()
  End Sub
#End Region
#Region "Session"
  Private Sub _Base_SessionChanging(FirstLoad As Boolean) Handles _Base.SessionChanging
    Me.Cursor = Cursors.WaitCursor
  End Sub
  Private Sub _Base_SessionChanged(MandateID As Integer) Handles _Base.SessionChanged
    ShowSession()
  End Sub
  Private Sub ShowSession()
    Me.Cursor = Cursors.Default
    _Session = _Base.Session
    ShowPage(Nothing)
    MainTreeview1.Build(_Session)
    ToolStripMenuItemCopyMandate.Enabled = _Session IsNot Nothing
    ToolStripMenuItemDeleteMandate.Enabled = _Session IsNot Nothing
    If MainTreeview1.Nodes.Count > 1 Then MainTreeview1.SelectedNode = MainTreeview1.Nodes(1)
    SetTitle()
  End Sub
  Private Sub SetTitle()
    Me.Text = _Base.ProductName
    If _Base.Session IsNot Nothing Then
      Me.Text &= " - " & _Base.Session.DatevSettings.DatevSettingsRow.MandateName & " (" & _Base.Session.DatevSettings.DatevSettingsRow.MandateNo.ToString & ")"
    End If
    If _Base.ImperatorModusIsActive Then Me.Text &= " [Imperator]"
  End Sub
  Private Sub MainTreeview1_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles MainTreeview1.AfterSelect
    SaveData()
    ShowPage(CType(e.Node.Tag, MainTreeview.NodeTagInfo).Form)
  End Sub
  ''' <summary>
  ''' Puts the page of a tree node into the right pane; Nothing shows the empty page. The other
  ''' pages stay in the pane, hidden: Mono raises no VisibleChanged/Shown for a page that is added
  ''' again, so its checks and events would stay off. A disposed page leaves the pane by itself.
  ''' </summary>
  Private Sub ShowPage(Page As Form)
    If Page Is Nothing Then
      If _EmptyForm Is Nothing OrElse _EmptyForm.IsDisposed Then _EmptyForm = New frmEmpty
      Page = _EmptyForm
    End If
    For Each OldPage As Control In SplitContainer1.Panel2.Controls
      If OldPage IsNot Page Then OldPage.Hide()
    Next
    ' Mono rechnet eine angedockte Seite mit AutoSize (frmPrireTroSettings) endlos neu aus; angedockt hat AutoSize keine Wirkung.
    Page.AutoSize = False
    If Not SplitContainer1.Panel2.Controls.Contains(Page) Then SplitContainer1.Panel2.Controls.Add(Page)
    Page.Show()
  End Sub
  Private Sub _Session_LogicObjectGUINeeded(LogicObject As Object) Handles _Session.LogicObjectGUINeeded
    MainTreeview1.ShowNode(LogicObject)
  End Sub
  Private Sub _Session_ProcessInit(Message As String, Min As Integer, Max As Integer, SupportsCancelation As Boolean) Handles _Session.ProcessInit
    If Not _Session.EnableProgressForms Then Return
    If _Progress Is Nothing Then
      _Progress = New frmProgress(_Base, Message, Min, Max)
    Else
      _Progress.Message = Message
      _Progress.Max = Max
      _Progress.Min = Min
      _Progress.ProgressBar1.Visible = Not (Min = 0 And Max = 0)
    End If
    _Progress.ShowCancelButton = SupportsCancelation
    _Progress.Show()
    _Progress.Refresh()
  End Sub
  Private Sub _Session_ProcessProgress(Value As Integer, Message As String, ByRef Cancel As Boolean) Handles _Session.ProcessProgress
    If _Progress Is Nothing Then Return
    _Progress.ProgressValue = Math.Min(Value, _Progress.Max)
    If Not String.IsNullOrEmpty(Message) Then _Progress.Message = Message
    Cancel = _Progress.CancelButtonPressed
  End Sub
  Private Sub _Session_ProcessEnded() Handles _Session.ProcessComplete, _Session.ProcessFailed
    If _Progress IsNot Nothing Then
      _Progress.Close()
      _Progress.Dispose()
      _Progress = Nothing
    End If
    ' Gespeichert wird, wenn der Vorgang ganz zurückgekehrt ist (nach AcceptChanges/RejectChanges).
    Me.BeginInvoke(New MethodInvoker(AddressOf SaveData))
  End Sub
  Private Sub SaveData()
    _Base.Save(False, False)
  End Sub
#End Region
#Region "Extras"
  Private Sub ToolStripMenuItemGeneralSettings_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemGeneralSettings.Click
    Using Dialog As New frmGeneralSettings(_Base.GeneralSettings)
      Dialog.ShowDialog(Me)
    End Using
    SaveData()
  End Sub
  Private Sub ToolStripMenuItemLicenceInfo_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemLicenceInfo.Click
    Using Dialog As New dlgLicenceInfo(_Base)
      Dialog.ShowDialog(Me)
    End Using
  End Sub
  Private Sub ToolStripMenuItemInternalFunctions_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemInternalFunctions.Click
    Using PasswordBox As New dlgInputBox("Interne Funktionen", "Imperator-Kennwort:")
      If PasswordBox.ShowDialog(Me) <> DialogResult.OK Then Return
      If PasswordBox.Value <> _Base.ImperatorPassword Then
        _Base.Messenger.Message(703).Show()
        Return
      End If
    End Using
    Using InternalFunctions As New frmInternalFunctions(_Base)
      InternalFunctions.ShowDialog(Me)
    End Using
    SaveData()
  End Sub
  Private Sub _Base_ImperatorModusChanged() Handles _Base.ImperatorModusActivated, _Base.ImperatorModusDeactivated
    ' Die Events kommen vor dem Umschalten des Flags.
    Me.BeginInvoke(New MethodInvoker(AddressOf SetTitle))
  End Sub
  Private Sub ToolStripMenuItemExit_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemExit.Click
    Me.Close()
  End Sub
  ''' <summary>
  ''' Closing checks only the field with the focus, as .NET does: the focus leaves it for the tree.
  ''' Mono's Form checks every field of the shown page here, and each page again when Unload closes
  ''' it, unless the page is hidden first (a hidden page switches its checks off).
  ''' </summary>
  Public Overrides Function ValidateChildren() As Boolean
    ActiveControl = MainTreeview1
    Return True
  End Function
  Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    SaveData()
    ShowPage(Nothing)
    MainTreeview1.Unload()
  End Sub
#End Region
End Class
