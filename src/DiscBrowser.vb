Imports System.Collections.Generic
Imports EasyPC2007.Database_Mod

Public Class DiscBrowser
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

    Public DiscID As Integer

    Public Sub LoadDisc(ByVal ID As Integer)
        DiscID = ID
        TextBox1.Text = "Disc Name: " & DiscName(ID) & vbCrLf & _
                        "Volume Label: " & DiscLabel(ID) & vbCrLf & _
                        "Type: " & DiscTypeNames(Val(DiscType(ID))) & vbCrLf & _
                        "Size: " & SizeLabel(CLng(Val(DiscSize(ID)))) & vbCrLf & _
                        "Folders: " & NoOfFolders(ID) & "    Files: " & NoOfFiles(ID) & vbCrLf & _
                        "Description: " & DiscDescription(ID)
        ListView1.Items.Clear()
        TreeView1.Nodes.Clear()
        ' A folder is stored after the folder that holds it, whose path is its own up to the last \.
        Dim Nodes As New Dictionary(Of String, Windows.Forms.TreeNode)
        For Each Path As String In DiscFolders(ID)
            Dim Node As New Windows.Forms.TreeNode(If(Path = "\", "\", Path.Substring(Path.LastIndexOf("\"c) + 1)))
            Node.Tag = Path
            Dim Parent As String = Path.Substring(0, Path.LastIndexOf("\"c))
            If Parent = "" Then Parent = "\"
            If Nodes.ContainsKey(Parent) Then Nodes(Parent).Nodes.Add(Node) Else TreeView1.Nodes.Add(Node)
            Nodes(Path) = Node
        Next
        TreeView1.ExpandAll()
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        ListView1.Items.Clear()
        For Each Row As DataRow In FolderFiles(FolderID(e.Node.Tag, DiscID)).Rows
            ListView1.Items.Add(Row(0).ToString).SubItems.Add(SizeLabel(Row(1)))
        Next
    End Sub
End Class
