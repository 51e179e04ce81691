''' <summary>
''' A TreeView that shows a fixed navigation tree for one session and keeps a form for each settings
''' and report node in that node's Tag. Build disposes the previous forms and nodes, then creates a
''' root node titled with the mandate name and number, an "Avisenliste" node and an "Einstellungen"
''' header with three settings children. Each Tag is a NodeTagInfo that pairs a logic object from
''' the session with a form created for it. Build remembers the selected form and its focused
''' control by name, restores them after rebuilding, and subscribes to the session's mandate
''' settings event so the root title follows changes. ShowNode and GetNodeByFormName search the
''' flattened list from GetNodesWithNodeTagInfo, while RemoveForms and Unload close and dispose the
''' forms held in tags.
''' </summary>
Friend Class MainTreeview
    Inherits TreeView


    ''' <summary>
    ''' The settings handler is attached to this session, so RemoveSessionHandlers must run while it
    ''' still holds the old session and before it is replaced.
    ''' </summary>
    Private _Session As IsZaltevexSession = Nothing


    Private _ObjectIDCounter As Integer = -1

    ''' <summary>
    ''' Kept so the settings handler can retitle the root without searching the tree.
    ''' </summary>
    Private _RootInfoNode As TreeNode = Nothing
    Private _TransactionDataNode As TreeNode = Nothing
    ''' <summary>
    ''' Blocks re-entry: a Build call made while another is running does nothing. Every path that
    ''' sets it True resets it before leaving.
    ''' </summary>
    Private _TreeIsBuilding As Boolean = False

    Friend Sub New()
        ' Keeps the selected node highlighted while focus is on the node's form.
        Me.HideSelection = False
        Me.Font = New Font("Segoe UI", 9)
        Me.BorderStyle = BorderStyle.None
    End Sub

    Friend Sub Build(Session As IsZaltevexSession)
        Dim Go = True
        Dim SelectedNodeFormName As String = ""
        Dim SelectedNodeActiveControlName = ""
        If _TreeIsBuilding Then
            Go = False
        End If
        If Go Then
            _TreeIsBuilding = True
            ' Detaches from the old session first. Otherwise events from the previous session
            ' would still retitle the new tree.
            RemoveSessionHandlers()
            _Session = Session
            ' A null session disposes all forms and empties the tree, and no handler is attached
            ' afterwards.
            If _Session Is Nothing Then
                RemoveForms()
                Go = False
                _TreeIsBuilding = False
            End If
        End If
        If Go Then
            ' The selection is remembered by names rather than references, because the forms are
            ' disposed and recreated below.
            If Me.SelectedNode IsNot Nothing Then
                If TypeOf Me.SelectedNode.Tag Is NodeTagInfo Then
                    Dim MyNodeTagInfo As NodeTagInfo = Me.SelectedNode.Tag
                    If MyNodeTagInfo.Form IsNot Nothing Then
                        SelectedNodeFormName = MyNodeTagInfo.Form.Name
                        If MyNodeTagInfo.Form.ActiveControl IsNot Nothing Then
                            SelectedNodeActiveControlName = MyNodeTagInfo.Form.ActiveControl.Name
                        End If
                    End If
                End If
            End If
            RemoveForms()
            ' For mandate name "Muster" and number 1234 the root reads "Muster (1234)".
            _RootInfoNode = New TreeNode(_Session.DatevSettings.DatevSettingsRow.MandateName & " (" & _Session.DatevSettings.DatevSettingsRow.MandateNo.ToString & ")")
            ' The root is a Header with no logic object and no form, so ShowNode and
            ' GetNodeByFormName never return it.
            _RootInfoNode.Tag = New NodeTagInfo("Info", NodeTagInfo.NodeTypes.Header, Nothing, Nothing)
            Me.Nodes.Add(_RootInfoNode)

            Dim TempNode = New TreeNode("Liste der Zahlungsavise")
            TempNode.Text = "Avisenliste"
            ' Each Build creates new forms. The tag owns them until RemoveForms or Unload disposes
            ' them.
            TempNode.Tag = New NodeTagInfo("Avisenliste", NodeTagInfo.NodeTypes.SettlementReports, _Session.SettlementReports, New frmSettlementReports(_Session.SettlementReports))
            TempNode.EnsureVisible()
            Me.Nodes.Add(TempNode)

            Dim SettingsNode = New TreeNode("Einstellungen")
            SettingsNode.Text = "Einstellungen"
            ' The header carries the session itself as its logic object, so ShowNode(session)
            ' selects it. It has no form.
            SettingsNode.Tag = New NodeTagInfo("Einstellungen", NodeTagInfo.NodeTypes.Header, _Session, Nothing)
            SettingsNode.EnsureVisible()
            Me.Nodes.Add(SettingsNode)


            Dim PrireTroSettingsNode = New TreeNode("Priretro")
            PrireTroSettingsNode.Text = "Priretro"
            PrireTroSettingsNode.Tag = New NodeTagInfo("Priretro", NodeTagInfo.NodeTypes.PriretroSettings, _Session.PriretroSettings, New frmPrireTroSettings(_Session.PriretroSettings))
            PrireTroSettingsNode.EnsureVisible()
            SettingsNode.Nodes.Add(PrireTroSettingsNode)

            Dim DatevSettingsNode = New TreeNode("Datev")
            DatevSettingsNode.Text = "Datev"
            DatevSettingsNode.Tag = New NodeTagInfo("Datev", NodeTagInfo.NodeTypes.DatevSettings, _Session.DatevSettings, New frmDatevSettings(_Session.DatevSettings))
            DatevSettingsNode.EnsureVisible()
            SettingsNode.Nodes.Add(DatevSettingsNode)

            Dim AccountSettingsNode = New TreeNode("Accounts")
            AccountSettingsNode.Text = "Kontierung"
            AccountSettingsNode.Tag = New NodeTagInfo("Kontierung", NodeTagInfo.NodeTypes.AccountSettings, _Session.AccountSettings, New frmAccountSettings(_Session.AccountSettings))
            AccountSettingsNode.EnsureVisible()
            SettingsNode.Nodes.Add(AccountSettingsNode)


            Me.ExpandAll()

            ' The match relies on the recreated form having the same Name as the disposed one. If
            ' nothing matches, the selection is simply not restored.
            If SelectedNodeFormName <> "" Then
                Dim NodeToSelect = Me.GetNodeByFormName(SelectedNodeFormName)
                If NodeToSelect IsNot Nothing Then
                    Me.SelectedNode = NodeToSelect
                    Dim tempNodeTagInfo As NodeTagInfo = Me.SelectedNode.Tag
                    If SelectedNodeActiveControlName <> "" Then
                        ' Find searches the form's children and nested containers by name.
                        Dim tempNodeControls = tempNodeTagInfo.Form.Controls.Find(SelectedNodeActiveControlName, True)
                        If tempNodeControls.Length > 0 Then
                            ' Focus and Select both run so the remembered control is active both
                            ' for keyboard input and as the form's ActiveControl.
                            tempNodeControls(0).Focus()
                            tempNodeControls(0).Select()
                        End If
                    End If
                End If
            End If
            ' The handler is attached only after the tree is complete, to the session that was
            ' just assigned.
            AddSessionHandlers()
            _TreeIsBuilding = False
        End If
    End Sub
    ''' <summary>
    ''' Called without an argument, it walks the whole tree depth first, disposing each tag's form,
    ''' and only then clears the nodes. Recursive calls only dispose forms. Children are visited
    ''' only below nodes that have a Tag.
    ''' </summary>
    Private Sub RemoveForms(Optional ByVal Nodes As TreeNodeCollection = Nothing)
        Dim IsTopLevel As Boolean = Nodes Is Nothing
        If Nodes Is Nothing Then
            Nodes = Me.Nodes
        End If

        If Nodes IsNot Nothing Then
            For Each tempNode As TreeNode In Nodes
                If tempNode IsNot Nothing Then
                    If tempNode.Tag IsNot Nothing Then
                        Dim NodeTagInfo As NodeTagInfo = tempNode.Tag
                        If NodeTagInfo.Form IsNot Nothing Then
                            NodeTagInfo.Form.Close()
                            NodeTagInfo.Form.Dispose()
                            ' Clearing the reference lets later passes and searches skip the
                            ' disposed form.
                            NodeTagInfo.Form = Nothing
                        End If
                        If tempNode.Nodes IsNot Nothing Then
                            RemoveForms(tempNode.Nodes)
                        End If
                    End If
                End If
            Next
            ' Clearing happens only in the outermost call, after the enumeration has finished, so
            ' no collection is changed while it is being enumerated.
            If IsTopLevel Then
                Me.Nodes.Clear()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Disposes every form but leaves the nodes in place. It expects every node's Tag to be a
    ''' NodeTagInfo, which holds for trees made by Build.
    ''' </summary>
    Friend Sub Unload()
        Unload(Me.Nodes)
    End Sub

    Private Sub Unload(StartNodes As TreeNodeCollection)
        If StartNodes IsNot Nothing AndAlso StartNodes.Count > 0 Then
            For Each TempNode As TreeNode In StartNodes
                Dim TempNodeTagInfo As NodeTagInfo = TempNode.Tag
                If TempNodeTagInfo.Form IsNot Nothing Then
                    TempNodeTagInfo.Form.Close()
                    TempNodeTagInfo.Form.Dispose()
                    TempNodeTagInfo.Form = Nothing
                End If
                If TempNode.Nodes IsNot Nothing AndAlso TempNode.Nodes.Count > 0 Then
                    Unload(TempNode.Nodes)
                End If
            Next

        End If
    End Sub
    ''' <summary>
    ''' Returns Nothing for an empty tree rather than an empty list, so callers check both cases.
    ''' </summary>
    Friend Function GetNodesWithNodeTagInfo() As List(Of TreeNode)
        Dim Result As List(Of TreeNode) = Nothing
        If Me.Nodes IsNot Nothing AndAlso Me.Nodes.Count > 0 Then
            Result = GetNodesWithNodeTagInfo(Me.Nodes)
        End If
        Return Result
    End Function

    ''' <summary>
    ''' Children are added before their parent. For example, Priretro, Datev and Kontierung come
    ''' before Einstellungen.
    ''' </summary>
    Private Function GetNodesWithNodeTagInfo(Nodes As TreeNodeCollection) As List(Of TreeNode)
        Dim Result As New List(Of TreeNode)
        If Nodes IsNot Nothing AndAlso Nodes.Count > 0 Then
            For Each TempNode As TreeNode In Nodes
                If TempNode.Nodes IsNot Nothing AndAlso TempNode.Nodes.Count > 0 Then
                    Dim SubResult = GetNodesWithNodeTagInfo(TempNode.Nodes)
                    If SubResult IsNot Nothing AndAlso SubResult.Count > 0 Then
                        Result.AddRange(SubResult)
                    End If
                End If
                ' Build gives every node a NodeTagInfo, so after Build all nodes, headers
                ' included, are collected.
                If TempNode.Tag IsNot Nothing AndAlso TypeOf TempNode.Tag Is NodeTagInfo Then
                    Result.Add(TempNode)
                End If
            Next
        End If
        Return Result
    End Function
    ''' <summary>
    ''' Selects the single node whose logic object Equals the argument. It returns False when the
    ''' tree is empty or nothing matches, and throws when there is more than one match. For example,
    ''' passing the session's DatevSettings selects the "Datev" node.
    ''' </summary>
    Friend Function ShowNode(LogicObject As Object) As Boolean
        Dim success As Boolean = False
        Dim NodesWithNodeTagInfos As List(Of TreeNode) = GetNodesWithNodeTagInfo()
        If NodesWithNodeTagInfos IsNot Nothing AndAlso NodesWithNodeTagInfos.Count > 0 Then
            ' Nodes with no logic object, such as the root, are skipped before Equals is called.
            Dim Targets = NodesWithNodeTagInfos.Where(Function(e) CType(e.Tag, NodeTagInfo).LogicObject IsNot Nothing AndAlso CType(e.Tag, NodeTagInfo).LogicObject.Equals(LogicObject)).ToList


            If Targets IsNot Nothing Then
                Select Case Targets.Count
                    Case 0
                    Case 1
                        Me.SelectedNode = Targets(0)
                        success = True
                    Case Is > 1
                        ' Two nodes sharing a logic object count as an error rather than an
                        ' arbitrary choice.
                        Throw New ApplicationException("Mehrere Treffer zu einem LogicObject gefunden.")
                End Select
            End If
        End If
        Return success
    End Function
    ''' <summary>
    ''' Returns the first match in the child-before-parent order, or Nothing. Nodes whose form has
    ''' been disposed and cleared never match.
    ''' </summary>
    Friend Function GetNodeByFormName(FormName As String) As TreeNode
        Dim Result As TreeNode = Nothing
        Dim Candidates As List(Of TreeNode) = GetNodesWithNodeTagInfo()
        If Candidates IsNot Nothing AndAlso Candidates.Count > 0 Then
            Candidates = Candidates.Where(Function(e) CType(e.Tag, NodeTagInfo).Form IsNot Nothing AndAlso CType(e.Tag, NodeTagInfo).Form.Name = FormName).ToList
            If Candidates IsNot Nothing AndAlso Candidates.Count > 0 Then
                Result = Candidates(0)
            End If
        End If
        Return Result
    End Function
    Private Sub AddSessionHandlers()
        If _Session IsNot Nothing Then
            AddHandler _Session.MandateSettingsChanged, New IsZaltevexSession.MandateSettingsChangedEventHandler(AddressOf Session_MandateSettingsChangedEventHanlder)
        End If
    End Sub
    Private Sub RemoveSessionHandlers()
        If _Session IsNot Nothing Then
            ' A new delegate to the same method on the same instance compares equal to the one
            ' added, so this removes the earlier subscription.
            RemoveHandler _Session.MandateSettingsChanged, New IsZaltevexSession.MandateSettingsChangedEventHandler(AddressOf Session_MandateSettingsChangedEventHanlder)
        End If
    End Sub


    ''' <summary>
    ''' Only the root title changes. For number 1234 and name "Muster" it becomes "Muster (1234) ".
    ''' </summary>
    Private Sub Session_MandateSettingsChangedEventHanlder(NewMandateNo As Integer, NewMandateName As String)
        Me._RootInfoNode.Text = NewMandateName & " (" & NewMandateNo.ToString & ") "
    End Sub

#Region "NodeTagInfo"
    ''' <summary>
    ''' Holds the data for one node: a description, a type, the session object it stands for and the
    ''' form that edits or shows it.
    ''' </summary>
    Friend Class NodeTagInfo

        Friend Enum NodeTypes
            Info = 1
            Header = 2
            SettlementReports = 20

            PriretroSettings = 30

            DatevSettings = 40

            AccountSettings = 50
        End Enum

        Public Sub New(Description As String, NodeType As NodeTypes, LogicObjekt As Object, Form As Form)
            _Description = Description
            _NodeType = NodeType
            _Form = Form
            _LogicObject = LogicObjekt
        End Sub

        Private _Description As String = ""
        Friend Property Description As String
            Get
                Return _Description
            End Get
            Set(value As String)
                _Description = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing here gives 0, which matches no named NodeTypes value until the constructor
        ''' assigns one.
        ''' </summary>
        Private _NodeType As NodeTypes = Nothing
        Friend Property NodeType As NodeTypes
            Get
                Return _NodeType
            End Get
            Set(value As NodeTypes)
                _NodeType = value
            End Set
        End Property

        Private _Form As Form = Nothing
        ''' <summary>
        ''' Writable so the disposal routines can drop the reference after disposing the form.
        ''' </summary>
        Friend Property Form As Form
            Get
                Return _Form
            End Get
            Set(value As Form)
                _Form = value
            End Set
        End Property

        Private _LogicObject As Object = Nothing
        ''' <summary>
        ''' Set only through the constructor. ShowNode finds nodes by comparing this value with
        ''' Equals.
        ''' </summary>
        Public ReadOnly Property LogicObject As Object
            Get
                Return _LogicObject
            End Get
        End Property

    End Class
#End Region
End Class
