Imports System.Globalization
Imports System.Threading
Imports ixnoviaUniversal
Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program as its start-up does (IsZaltevexBase, main window, Init) on a fresh data
''' folder that the registry key points at, and answers its dialogs from the tests.
''' </summary>
Friend Class TestProgram
  Implements IDisposable

  Friend ReadOnly DataPath As String
  Friend Base As IsZaltevexBase
  Friend MainWindow As frmMain

  Friend Sub New(Optional DataPath As String = Nothing)
    Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
    Me.DataPath = If(DataPath, Path.Combine(Path.GetTempPath(), "IsZaltevexTest_" & Guid.NewGuid.ToString("N")))
    Directory.CreateDirectory(Me.DataPath)
    Messenger.Answers.Clear()
    Messenger.ShownMessages.Clear()
    Messenger.Unattended = True
  End Sub

  ''' <summary>Starts the program; without a licence file 807 is answered No and 810 OK.</summary>
  Friend Function Start() As Boolean
    Using Key = Registry.CurrentUser.CreateSubKey(IsZaltevexBase.REGISTRYPATH)
      Key.SetValue("DataPath", DataPath)
    End Using
    Messenger.Answers.Enqueue(MsgBoxResult.No)
    Messenger.Answers.Enqueue(MsgBoxResult.Ok)
    Base = New IsZaltevexBase
    MainWindow = New frmMain(Base)
    Dim Started = MainWindow.InitBase()
    If Started Then MainWindow.Show()
    Application.DoEvents()
    Return Started
  End Function

  ''' <summary>Ids of the messages shown so far.</summary>
  Friend Function ShownIDs() As List(Of Integer)
    Return Messenger.ShownMessages.Where(Function(m) Char.IsDigit(m(0))).Select(Function(m) CInt(m.Split(":"c)(0))).ToList
  End Function

  ''' <summary>Answers the next dialog box of type T that opens with the given action.</summary>
  Friend Shared Sub AnswerDialog(Of T As Form)(Answer As Action(Of T))
    Dim DialogTimer As New Windows.Forms.Timer With {.Interval = 100}
    AddHandler DialogTimer.Tick, Sub()
                                   Dim Dialog = Application.OpenForms.OfType(Of T).FirstOrDefault
                                   If Dialog IsNot Nothing Then
                                     DialogTimer.Stop()
                                     DialogTimer.Dispose()
                                     Answer(Dialog)
                                   End If
                                 End Sub
    DialogTimer.Start()
  End Sub

  Friend Shared Sub EnterText(Text As String)
    AnswerDialog(Of dlgInputBox)(Sub(d)
                                   d.TextBoxValue.Text = Text
                                   d.OK_Button.PerformClick()
                                 End Sub)
  End Sub

  ''' <summary>
  ''' Answers the next open/save file dialog with FileName (a full name). Mono draws the dialog as a
  ''' form of its own: the name goes into its file name box, then its accept button is pressed.
  ''' </summary>
  Friend Shared Sub ChooseFile(FileName As String)
    Dim DialogTimer As New Windows.Forms.Timer With {.Interval = 100}
    AddHandler DialogTimer.Tick, Sub()
                                   Dim Dialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType.Name = "DialogForm" AndAlso f.Visible)
                                   If Dialog IsNot Nothing Then
                                     DialogTimer.Stop()
                                     DialogTimer.Dispose()
                                     Dim Controls As New List(Of Control)
                                     Dim Collect As Action(Of Control) = Sub(c)
                                                                            Controls.Add(c)
                                                                            For Each Child As Control In c.Controls
                                                                              Collect(Child)
                                                                            Next
                                                                          End Sub
                                     Collect(Dialog)
                                     Controls.OfType(Of ComboBox).First(Function(c) c.GetType Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = FileName
                                     Dialog.AcceptButton.PerformClick()
                                   End If
                                 End Sub
    DialogTimer.Start()
  End Sub

  ''' <summary>Closes the main window (which saves) and releases the data folder.</summary>
  Friend Sub Close()
    If MainWindow IsNot Nothing Then
      MainWindow.Close()
      MainWindow.Dispose()
      MainWindow = Nothing
    End If
    If Base IsNot Nothing Then
      Base.Dispose()
      Base = Nothing
    End If
  End Sub

  Public Sub Dispose() Implements IDisposable.Dispose
    Close()
    Try
      Directory.Delete(DataPath, True)
    Catch
    End Try
  End Sub
End Class
