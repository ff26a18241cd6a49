Imports System.IO
Imports EasyPC2007.Database_Mod

Public Class DiscAdding
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

    Private Sub DiscAdding_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBox1.Items.AddRange(DiscTypeNames)
        ComboBox1.SelectedIndex = 0
        ComboBox2.Items.AddRange(GetCategories())
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            TextBox4.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Not Directory.Exists(TextBox4.Text) Then
            MsgBox("The folder """ & TextBox4.Text & """ does not exist.", MsgBoxStyle.Exclamation, "Add Disc")
            Exit Sub
        End If
        Dim Root As New DirectoryInfo(TextBox4.Text)
        ' A category name that is not listed yet is stored first. No name gives category 0.
        Dim Category As Integer = 0
        If ComboBox2.Text <> "" Then
            If GetIdOfCategory(ComboBox2.Text) = "0" Then AddCategory(ComboBox2.Text)
            Category = Val(GetIdOfCategory(ComboBox2.Text))
        End If
        Dim Size As Long = 0
        For Each F As FileInfo In Root.GetFiles("*", SearchOption.AllDirectories)
            Size += F.Length
        Next
        Dim ID As Integer = AddDisc(TextBox1.Text, TextBox2.Text, ComboBox1.SelectedIndex, Category, _
                                   Today.Day, Today.Month, Today.Year, Size, String.Join(vbCrLf, TextBox3.Lines))
        If ID = 0 Then Exit Sub
        AddFolders(ID, Root, "\")
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Stores the folder under its path relative to the catalogued folder ("\" is that folder,
    ''' "\a\b" a folder under it), then its files, then the folders under it.
    ''' </summary>
    Private Sub AddFolders(ByVal DiscID As Integer, ByVal Folder As DirectoryInfo, ByVal RelativePath As String)
        Dim ID As Integer = AddFolder(DiscID, RelativePath)
        For Each F As FileInfo In Folder.GetFiles()
            AddFile(DiscID, F.Name, ID, F.Length)
        Next
        For Each D As DirectoryInfo In Folder.GetDirectories()
            AddFolders(DiscID, D, RelativePath.TrimEnd("\"c) & "\" & D.Name)
        Next
    End Sub
End Class
