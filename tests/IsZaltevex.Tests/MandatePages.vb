Imports System.Reflection

''' <summary>
''' The program started on a data folder whose mandate list holds mandate 25, with that mandate
''' open.
''' </summary>
Friend Class MandateProgram
  Inherits TestProgram

  Friend Sub New()
    Start()
    Dim Row = Base.DataSet.tabMandateList.NewtabMandateListRow
    Row.MandateID = 25
    Row.MandateName = "Muster"
    Row.MandateNo = 0
    Base.DataSet.tabMandateList.AddtabMandateListRow(Row)
    Close()
    Start()
    MainWindow.OpenMandate(25)
  End Sub

  ''' <summary>Ends the program (which saves), starts it again and opens the mandate.</summary>
  Friend Sub Restart()
    Close()
    Start()
    MainWindow.OpenMandate(25)
  End Sub
End Class

''' <summary>
''' Shows the settings pages of the mandate's tree and enters values as a user does, who types and
''' then leaves the field.
''' </summary>
Friend Module MandatePages

  Friend Function StartWithMandate() As MandateProgram
    Return New MandateProgram
  End Function

  Private Function SettingsNode(Program As TestProgram, NodeText As String) As TreeNode
    Return Program.MainWindow.MainTreeview1.Nodes(2).Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = NodeText)
  End Function

  ''' <summary>The page of the node of that name below "Einstellungen".</summary>
  Friend Function PageOf(Of T As Form)(Program As TestProgram, NodeText As String) As T
    Return CType(CType(SettingsNode(Program, NodeText).Tag, MainTreeview.NodeTagInfo).Form, T)
  End Function

  ''' <summary>Selects the node of that name below "Einstellungen" and returns its page.</summary>
  Friend Function ShowPage(Of T As Form)(Program As TestProgram, NodeText As String) As T
    Program.MainWindow.MainTreeview1.SelectedNode = SettingsNode(Program, NodeText)
    Application.DoEvents()
    Return PageOf(Of T)(Program, NodeText)
  End Function

  ''' <summary>Types the text into the box and leaves it for the other control.</summary>
  Friend Sub Enter(Box As TextBox, Text As String, LeaveTo As Control)
    Dim Page = Box.FindForm
    Page.ActiveControl = Box
    Box.Text = Text
    Page.ActiveControl = LeaveTo
  End Sub

  ''' <summary>The text that the page's error provider shows next to the control.</summary>
  Friend Function ErrorText(Box As Control) As String
    Dim Page = Box.FindForm
    Dim Provider = CType(Page.GetType.GetField("_ErrorProvider", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Page), ErrorProvider)
    Return Provider.GetError(Box)
  End Function

  Friend Function MessageText(Program As TestProgram, ID As Integer, ParamArray Params() As String) As String
    Return Program.Base.Messenger.Message(ID).Text(Params)
  End Function
End Module
