Imports NUnit.Framework

''' <summary>Jobs 12 to 14: the data module's calls and the DataBase class.</summary>
Public Class DataTests
    Inherits DatabaseTest

    <Test>
    Public Sub CategoriesAreStoredAndFoundByNameOrID()
        Assert.That(GetCategories(), [Is].Empty)
        AddCategory("Games")
        AddCategory("Music")
        Assert.That(GetCategories(), [Is].EqualTo({"Games", "Music"}))
        Dim Music As String = GetIdOfCategory("MUSIC")
        Assert.That(getNameofCategory(Val(Music)), [Is].EqualTo("Music"))
        ' Nothing matching gives "0".
        Assert.That(GetIdOfCategory("Films"), [Is].EqualTo("0"))
        Assert.That(getNameofCategory(0), [Is].EqualTo("0"))
    End Sub

    <Test>
    Public Sub DiscFoldersAndFilesAreStoredAndReadBack()
        Dim First As Integer = AddDisc("First", "", 0, 0, 1, 2, 2007, 1, "")
        Dim ID As Integer = AddDisc("Backup", "BKP", 4, 0, 16, 12, 2026, 5120, "line one" & vbCrLf & "line two")
        Assert.That(ID, [Is].GreaterThan(First))
        Assert.That(NoOfDisc(), [Is].EqualTo(2))
        Dim Root As Integer = AddFolder(ID, "\")
        Dim Sub1 As Integer = AddFolder(ID, "\Sub")
        AddFolder(First, "\")
        Assert.That(Sub1, [Is].GreaterThan(Root))
        AddFile(ID, "Readme.TXT", Sub1, 6)
        Assert.That({DiscName(ID), DiscLabel(ID), DiscType(ID), DiscSize(ID)}, [Is].EqualTo({"Backup", "BKP", "4", "5120"}))
        ' Line breaks are stored as \n and given back as CR LF.
        Assert.That(Database.GetDataRow("[Disc]", "[ID] = " & ID)("Description"), [Is].EqualTo("line one\nline two"))
        Assert.That(DiscDescription(ID), [Is].EqualTo("line one" & vbCrLf & "line two"))
        Assert.That({NoOfFolders(ID), NoOfFiles(ID)}, [Is].EqualTo({2, 1}))
        Assert.That(FolderPath(Sub1), [Is].EqualTo("\sub"))
        Assert.That(FolderID("\sub", ID), [Is].EqualTo(Sub1))
        Assert.That(DiscInfo(ID), Does.StartWith("DiscName: Backup" & vbLf & "Volume Label: BKP" & vbLf & "DateAdded: 16/12/2026" & vbLf & "Size: 5 KB" & vbLf))
    End Sub

    <Test>
    Public Sub LookupsOfUnknownIDsGiveNothing()
        Assert.That(DiscName(12345), [Is].Null)
        Assert.That(DiscInfo(12345), [Is].Null)
        Assert.That(FolderID("\", 12345), [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub DataBaseOpensFillsRunsAndCloses()
        Dim Db As New Data.DataBase("easypc2007.mdb")
        Assert.That(Db.ConnectionState, [Is].EqualTo(ConnectionState.Open))
        Db.ExecuteNonQuery("insert into [Category]([CategoryName]) values('Games')")
        Db.ExecuteNonQuery("insert into [Category]([CategoryName]) values(?)", "Music")
        Db.Fill("Category")
        Assert.That(Db.DataSet.Tables("Category").Rows.Count, [Is].EqualTo(2))
        Db.Fill("select [CategoryName] from [Category] where [CategoryName] = ?", "Found", "Music")
        Db.Fill("select [CategoryName] from [Category] where [CategoryName] = 'Games'", "Found")
        Assert.That(Db.DataSet.Tables("Found").Rows.Cast(Of DataRow).Select(Function(Row) Row(0)), [Is].EqualTo({"Games"}))
        Assert.That(Db.GetDataRow("[Category]", "[CategoryName] = 'Music'")("CategoryName"), [Is].EqualTo("Music"))
        Assert.That(Db.GetDataRow("[Category]", "[ID] = -1"), [Is].Null)
        Db.CloseConnection()
        Assert.That(Db.ConnectionState, [Is].EqualTo(ConnectionState.Closed))
    End Sub

    <Test>
    Public Sub FailedQueryIsShownAndLeavesAnEmptyTable()
        Dim Db As New Data.DataBase("easypc2007.mdb")
        Db.ExecuteNonQuery("insert into [Category]([CategoryName]) values('Games')")
        Db.Fill("Category")
        Answer("OK")
        Db.Fill("select * from [NoSuchTable]", "Category")
        Assert.That(Db.DataSet.Tables("Category").Rows.Count, [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub MissingDatabaseIsShownAndStaysClosed()
        Answer("OK")
        Dim Db As New Data.DataBase("missing.mdb")
        Assert.That(Db.ConnectionState, [Is].EqualTo(ConnectionState.Closed))
        Assert.That(IO.File.Exists("missing.mdb"), [Is].False)
    End Sub
End Class
