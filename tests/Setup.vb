Imports System.IO
Imports System.Windows.Forms
Imports Mono.Data.Sqlite
Imports NUnit.Framework

''' <summary>
''' Runs the tests in a fresh working folder holding a new easypc2007.mdb made from the schema,
''' and creates Main1 as Sub Main does.
''' </summary>
<SetUpFixture>
Public Class Setup
    <OneTimeSetUp>
    Public Sub MakeDatabase()
        Dim Schema As String = File.ReadAllText(Path.Combine(TestContext.CurrentContext.TestDirectory, "easypc2007.sql"))
        Dim Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Folder)
        Directory.SetCurrentDirectory(Folder)
        Using Connection As New SqliteConnection("Data Source=easypc2007.mdb")
            Connection.Open()
            Call New SqliteCommand(Schema, Connection).ExecuteNonQuery()
        End Using
        Main1 = New CDMan
    End Sub
End Class

''' <summary>Each test starts with no discs, folders, files or categories.</summary>
Public MustInherit Class DatabaseTest
    <SetUp>
    Public Sub EmptyTables()
        For Each Table As String In {"Disc", "Folder", "File", "Category"}
            Database.ExecuteNonQuery("delete from [" & Table & "]")
        Next
    End Sub

    ''' <summary>Runs Action on the next modal window (dialog, message or input box) once it shows.</summary>
    Protected Shared Sub WhenShown(ByVal Action As Action(Of Form))
        Dim Timer As New Timer With {.Interval = 100}
        AddHandler Timer.Tick, Sub()
                                   Dim Box As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(F) F.Modal)
                                   If Box Is Nothing Then Exit Sub
                                   Timer.Stop()
                                   Action(Box)
                               End Sub
        Timer.Start()
    End Sub

    ''' <summary>Answers the next message or input box: types Text, if given, and clicks Caption.</summary>
    Protected Shared Sub Answer(ByVal Caption As String, Optional ByVal Text As String = Nothing)
        WhenShown(Sub(Box)
                      Dim Clicked As Button = Nothing
                      For Each C As Control In Box.Controls
                          If Text IsNot Nothing AndAlso TypeOf C Is TextBox Then C.Text = Text
                          If TypeOf C Is Button AndAlso C.Text.Replace("&", "") = Caption Then Clicked = C
                      Next
                      Clicked.PerformClick()
                  End Sub)
    End Sub

    Protected Shared Sub ClickToolBar(ByVal Table As DiscTable, ByVal Button As ToolBarButton)
        GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(Table.ToolBar1, {New ToolBarButtonClickEventArgs(Button)})
    End Sub

    Protected Shared Function ShownTable() As DiscTable
        Dim Table As New DiscTable
        Table.Main = Main1
        Table.Show()
        Return Table
    End Function

    Protected Shared Function ListedNames(ByVal Table As DiscTable) As String()
        Return Table.ListView1.Items.Cast(Of ListViewItem).Select(Function(Item) Item.Text).ToArray()
    End Function
End Class
