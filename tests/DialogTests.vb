Imports System.IO
Imports System.Windows.Forms
Imports NUnit.Framework

''' <summary>Jobs 4, 5, 8 and 9: adding, browsing, sharing and searching a disc.</summary>
Public Class DialogTests
    Inherits DatabaseTest

    <Test>
    Public Sub AddDiscStoresTheFolderTreeAndANewCategory()
        Dim Root As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Path.Combine(Root, "Sub", "Deep"))
        File.WriteAllText(Path.Combine(Root, "Readme.TXT"), "hello")
        File.WriteAllText(Path.Combine(Root, "Sub", "Big.bin"), New String("x"c, 5000))
        Dim Table As DiscTable = ShownTable()
        WhenShown(Sub(Form)
                      Dim Adding As DiscAdding = Form
                      Adding.TextBox1.Text = "Backup"
                      Adding.TextBox2.Text = "BKP"
                      Adding.ComboBox1.SelectedIndex = 4
                      Adding.ComboBox2.Text = "Archives"
                      Adding.TextBox3.Text = "one" & vbCrLf & "two"
                      Adding.TextBox4.Text = Root
                      Adding.Button1.PerformClick()
                  End Sub)
        ClickToolBar(Table, Table.AddDisc)
        Assert.That(ListedNames(Table), [Is].EqualTo({"Backup" & vbLf & "[Archives]"}))
        Dim ID As Integer = Table.DiscNumbers(0)
        Assert.That({DiscLabel(ID), DiscType(ID), DiscSize(ID), DiscDescription(ID)}, [Is].EqualTo({"BKP", "4", "5005", "one" & vbCrLf & "two"}))
        Assert.That(DiscInfo(ID), Does.Contain("DateAdded: " & Today.Day & "/" & Today.Month & "/" & Today.Year))
        Assert.That(DiscFolders(ID), [Is].EqualTo({"\", "\sub", "\sub\deep"}))
        Dim Files As DataTable = FolderFiles(FolderID("\sub", ID))
        Assert.That({Files.Rows(0)(0), Val(Files.Rows(0)(1))}, [Is].EqualTo({"big.bin", 5000}))
        Assert.That(FolderFiles(FolderID("\", ID)).Rows(0)(0), [Is].EqualTo("readme.txt"))
        Table.Close()
        Table = ShownTable()
        Assert.That(Table.ComboBox1.Items, Has.Member("Catalog: Archives"))
        Table.Close()
    End Sub

    <Test>
    Public Sub AddDiscOfAMissingFolderStoresNothing()
        Dim Adding As New DiscAdding
        Adding.Show()
        Adding.TextBox1.Text = "Ghost"
        Adding.ComboBox2.Text = "Phantoms"
        Adding.TextBox4.Text = Path.Combine(Path.GetTempPath(), "no such folder")
        Answer("OK")
        Adding.Button1.PerformClick()
        Assert.That(Adding.DialogResult, [Is].EqualTo(DialogResult.None))
        Assert.That(NoOfDisc(), [Is].EqualTo(0))
        Assert.That(GetCategories(), [Is].Empty)
        Adding.Close()
    End Sub

    ''' <summary>Stores a disc with the files \readme.txt (6 bytes) and \sub\big.bin (5000 bytes).</summary>
    Private Shared Function StoredDisc(ByVal Name As String) As Integer
        Dim ID As Integer = AddDisc(Name, "BKP", 5, 0, 1, 2, 2007, 5006, "one" & vbCrLf & "two")
        AddFile(ID, "Readme.txt", AddFolder(ID, "\"), 6)
        AddFile(ID, "Big.bin", AddFolder(ID, "\Sub"), 5000)
        AddFolder(ID, "\Sub\Deep")
        Return ID
    End Function

    <Test>
    Public Sub ViewDiscShowsItsDetailsTreeAndFiles()
        StoredDisc("Other")
        StoredDisc("Backup")
        Dim Table As DiscTable = ShownTable()
        Dim Browser As DiscBrowser = Main1.DiscBrowserObject
        For Each Item As ListViewItem In Table.ListView1.Items
            Item.Selected = True
            WhenShown(Sub(Form)
                          Browser.TreeView1.SelectedNode = Browser.TreeView1.Nodes(0).Nodes(0)
                          Form.Close()
                      End Sub)
            ClickToolBar(Table, Table.ViewDisc)
        Next
        Assert.That(Browser.TextBox1.Text, [Is].EqualTo("Disc Name: Backup" & vbCrLf & "Volume Label: BKP" & vbCrLf & "Type: DVD - Movie" & vbCrLf & _
                                                       "Size: 4.89 KB" & vbCrLf & "Folders: 3    Files: 2" & vbCrLf & "Description: one" & vbCrLf & "two"))
        Assert.That(Browser.TreeView1.Nodes.Count, [Is].EqualTo(1))
        Assert.That(Browser.TreeView1.Nodes(0).Nodes(0).Nodes(0).FullPath, [Is].EqualTo("\\sub\deep"))
        Assert.That(Browser.ListView1.Items.Cast(Of ListViewItem).Select(Function(Item) Item.Text & " " & Item.SubItems(1).Text), [Is].EqualTo({"big.bin 4.88 KB"}))
        Table.Close()
    End Sub

    <Test>
    Public Sub ShareShowsTheDiscsDetails()
        Dim ID As Integer = StoredDisc("Backup")
        Dim Table As DiscTable = ShownTable()
        Table.ListView1.Items(0).Selected = True
        WhenShown(Sub(Form) Form.Close())
        ClickToolBar(Table, Table.ToolBarButton2)
        Assert.That(Main1.ShareObject.TextBox1.Text, [Is].EqualTo(DiscInfo(ID).Replace(vbLf, vbCrLf)))
        Assert.That(Main1.ShareObject.TextBox1.Text, Does.Contain("Size: 4.89 KB"))
        Table.Close()
    End Sub

    <Test>
    Public Sub SearchFindsNamesOfTheSelectedDiscOnly()
        StoredDisc("Other")
        Dim ID As Integer = StoredDisc("Backup")
        Dim Table As DiscTable = ShownTable()
        Dim Search As SearchWindow = Main1.SearchWindowObject
        Table.ListView1.Items(1).Selected = True
        WhenShown(Sub(Form)
                      Search.TextBox1.Text = "BIG"
                      Search.Button1.PerformClick()
                      Form.Close()
                  End Sub)
        Table.MenuItem6.PerformClick()
        Assert.That(Search.DiscID, [Is].EqualTo(ID))
        Assert.That(Search.ListView1.Items.Cast(Of ListViewItem).Select(Function(Item) Item.Text & " " & Item.SubItems(1).Text & " " & Item.SubItems(2).Text), _
                    [Is].EqualTo({"big.bin \sub 4.88 KB"}))
        ' Opening the window for another disc clears the last results.
        Search.DiscID = Table.DiscNumbers(0)
        Assert.That(Search.ListView1.Items.Count, [Is].EqualTo(0))
        Table.Close()
    End Sub

    <Test>
    Public Sub SearchWithNoTextListsNothing()
        StoredDisc("Backup")
        Dim Search As SearchWindow = Main1.SearchWindowObject
        Search.DiscOnly = False
        Search.Show()
        Search.TextBox1.Text = "."
        Search.Button1.PerformClick()
        Assert.That(Search.ListView1.Items.Count, [Is].EqualTo(2))
        Search.TextBox1.Text = ""
        Answer("OK")
        Search.Button1.PerformClick()
        Assert.That(Search.ListView1.Items.Count, [Is].EqualTo(0))
        Search.Hide()
    End Sub
End Class
