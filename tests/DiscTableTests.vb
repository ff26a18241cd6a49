Imports System.Windows.Forms
Imports NUnit.Framework

''' <summary>Jobs 2, 3, 6 and 7: the disc table window's list, filter, rename and remove.</summary>
Public Class DiscTableTests
    Inherits DatabaseTest

    <Test>
    Public Sub ListsEveryDiscWithItsCategoryAndIcon()
        AddCategory("Games")
        Dim Doom As Integer = AddDisc("Doom", "DOOM", 0, Val(GetIdOfCategory("Games")), 1, 2, 2007, 100, "")
        Dim Film As Integer = AddDisc("Film", "FILM", 4, 0, 1, 2, 2007, 100, "")
        Dim Table As DiscTable = ShownTable()
        Assert.That(ListedNames(Table), [Is].EqualTo({"Doom" & vbLf & "[Games]", "Film" & vbLf & "[0]"}))
        Assert.That(Table.DiscNumbers, [Is].EqualTo({Doom, Film}))
        Assert.That(Table.ListView1.Items(0).ImageIndex, [Is].EqualTo(0))
        Assert.That(Table.ListView1.Items(1).ImageIndex, [Is].EqualTo(1))
        Table.Close()
    End Sub

    <Test>
    Public Sub EachFilterEntryListsOnlyItsDiscs()
        AddCategory("Games")
        AddCategory("Music")
        AddDisc("Data CD", "", 0, Val(GetIdOfCategory("Games")), 1, 2, 2007, 1, "")
        AddDisc("Mp3 CD", "", 1, Val(GetIdOfCategory("Music")), 1, 2, 2007, 1, "")
        AddDisc("Movie", "", 5, 0, 1, 2, 2007, 1, "")
        Database.ExecuteNonQuery("update [Disc] set [PlaceStatus] = 1 where [DiscName] = 'Movie'")
        Dim Table As DiscTable = ShownTable()
        Dim Expected As New Dictionary(Of String, String()) From {
            {"CDs Only", {"Data CD", "Mp3 CD"}}, {"DVDs Only", {"Movie"}},
            {"Discs I have now", {"Data CD", "Mp3 CD"}}, {"Discs I don't have now", {"Movie"}},
            {"CD - Data", {"Data CD"}}, {"CD - MP3", {"Mp3 CD"}}, {"CD - Audio", {}}, {"DVD - Movie", {"Movie"}},
            {"Catalog: Music", {"Mp3 CD"}}, {"Catalog: Games", {"Data CD"}}, {"All Discs", {"Data CD", "Mp3 CD", "Movie"}}}
        For Each Entry In Expected
            Table.ComboBox1.SelectedItem = Entry.Key
            Assert.That(ListedNames(Table).Select(Function(Name) Name.Split(vbLf)(0)), [Is].EqualTo(Entry.Value), Entry.Key)
        Next
        ' A separator line leaves the list as it is.
        Table.ComboBox1.SelectedIndex = 14
        Assert.That(Table.ListView1.Items.Count, [Is].EqualTo(3))
        Table.Close()
    End Sub

    <Test>
    Public Sub RenamedDiscShowsItsNewName()
        AddDisc("Old Name", "", 0, 0, 1, 2, 2007, 1, "")
        Dim Table As DiscTable = ShownTable()
        Table.ListView1.Items(0).Selected = True
        Answer("OK", "New Name")
        Table.MenuItem2.PerformClick()
        Assert.That(ListedNames(Table), [Is].EqualTo({"New Name" & vbLf & "[0]"}))
        ' Cancel gives an empty text, which keeps the old name.
        Table.ListView1.Items(0).Selected = True
        Answer("Cancel")
        Table.MenuItem2.PerformClick()
        Assert.That(ListedNames(Table), [Is].EqualTo({"New Name" & vbLf & "[0]"}))
        Table.Close()
    End Sub

    <Test>
    Public Sub RemovedDiscGoesWithItsFoldersAndFiles()
        Dim Kept As Integer = AddDisc("Kept", "", 0, 0, 1, 2, 2007, 1, "")
        Dim Gone As Integer = AddDisc("Gone", "", 0, 0, 1, 2, 2007, 1, "")
        AddFile(Kept, "a.txt", AddFolder(Kept, "\"), 1)
        AddFile(Gone, "b.txt", AddFolder(Gone, "\"), 1)
        Dim Table As DiscTable = ShownTable()
        Table.ListView1.Items(1).Selected = True
        Answer("Yes")
        Table.MenuItem3.PerformClick()
        Assert.That(ListedNames(Table), [Is].EqualTo({"Kept" & vbLf & "[0]"}))
        Assert.That({NoOfFolders(Gone), NoOfFiles(Gone), NoOfFolders(Kept), NoOfFiles(Kept)}, [Is].EqualTo({0, 0, 1, 1}))
        Table.Close()
    End Sub
End Class
