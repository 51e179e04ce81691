Imports System.Reflection

''' <summary>
''' Answers the windows that Mono's Windows Forms opens for the program: folder and file pickers,
''' MsgBox and InputBox. Like TestProgram.AnswerDialog, a timer finds the window among
''' Application.OpenForms while the program waits in ShowDialog.
''' </summary>
Friend Module HostDialogs

  Private Function FieldOf(Owner As Object, Name As String) As Object
    Dim Type = Owner.GetType
    Do
      Dim Field = Type.GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance)
      If Field IsNot Nothing Then Return Field.GetValue(Owner)
      Type = Type.BaseType
    Loop While Type IsNot Nothing
    Return Nothing
  End Function

  Private Sub AnswerForm(IsTheForm As Func(Of Form, Boolean), Answer As Action(Of Form))
    Dim DialogTimer As New Windows.Forms.Timer With {.Interval = 100}
    AddHandler DialogTimer.Tick, Sub()
                                   Dim Dialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso IsTheForm(f))
                                   If Dialog IsNot Nothing Then
                                     DialogTimer.Stop()
                                     DialogTimer.Dispose()
                                     Answer(Dialog)
                                   End If
                                 End Sub
    DialogTimer.Start()
  End Sub

  Private Sub ClickButton(Dialog As Form, Text As String)
    Dialog.Controls.OfType(Of Button).First(Function(b) b.Text = Text).PerformClick()
  End Sub

  ''' <summary>Picks the folder in the next FolderBrowserDialog and presses OK.</summary>
  Friend Sub ChooseFolder(Folder As String)
    AnswerForm(Function(f) TypeOf FieldOf(f, "owner") Is FolderBrowserDialog,
               Sub(f)
                 CType(FieldOf(f, "owner"), FolderBrowserDialog).SelectedPath = Folder
                 ClickButton(f, "OK")
               End Sub)
  End Sub

  ''' <summary>Types the file name into the next OpenFileDialog and presses Open.</summary>
  Friend Sub ChooseFile(FileName As String)
    AnswerForm(Function(f) TypeOf FieldOf(f, "owner") Is OpenFileDialog,
               Sub(f)
                 Dim Owner = FieldOf(f, "owner")
                 CType(FieldOf(Owner, "fileNameComboBox"), ComboBox).Text = FileName
                 CType(FieldOf(Owner, "openSaveButton"), Button).PerformClick()
               End Sub)
  End Sub

  ''' <summary>Answers the next MsgBox with the button of that text and hands its text on.</summary>
  Friend Sub AnswerMsgBox(ButtonText As String, Shown As Action(Of String))
    AnswerForm(Function(f) f.GetType.Name = "MessageBoxForm",
               Sub(f)
                 Shown(CStr(FieldOf(f, "msgbox_text")))
                 ClickButton(f, ButtonText)
               End Sub)
  End Sub

  ''' <summary>Enters the text into the next InputBox of that title and presses OK.</summary>
  Friend Sub EnterInInputBox(Title As String, Text As String)
    AnswerForm(Function(f) f.Text = Title,
               Sub(f)
                 f.Controls.OfType(Of TextBox).Single.Text = Text
                 ClickButton(f, "OK")
               End Sub)
  End Sub
End Module
