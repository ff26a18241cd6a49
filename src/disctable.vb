' Lists discs from the database in a ListView, filtered by the choice in ComboBox1, and passes
' toolbar, context-menu and button actions to forms held by Main1. Load fills the combo with fixed
' filters, separator rows and one "Catalog: " entry per category, and RefreshViews queries the
' "Disc" table for the selected index and rebuilds the list. DiscNumbers is the shared state: it
' runs parallel to the ListView items, so each handler turns a selected position into a disc id
' through it. Filter choice is positional: RefreshViews and the separator array in
' ComboBox1_SelectedIndexChanged both depend on the exact order in which Load adds the items.
Option Compare Text
Option Explicit On
Imports EasyPC2007.Database_Mod

Public Class DiscTable
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

#Region " Designer - API Declartions "
   
    Public Main As CDMan
    ''' <summary>
    ''' Entry i holds the disc id of ListView item i; RefreshViews rebuilds it whenever it rebuilds
    ''' the list.
    ''' </summary>
    Public DiscNumbers() As Integer
#End Region
        
#Region "Form Load & Close"

    Private Sub DiscTable_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Clearing first keeps the item positions starting at 0, which the Select Case in
        ' RefreshViews depends on.
        ComboBox1.Items.Clear()

        ComboBox1.Items.Add("All Discs")
        ComboBox1.Items.Add("CDs Only")
        ComboBox1.Items.Add("DVDs Only")
        ' Separator rows sit at indexes 3, 6 and 14; selecting one does not refresh the list.
        ComboBox1.Items.Add("_______________________________________")


        ComboBox1.Items.Add("Discs I have now")
        ComboBox1.Items.Add("Discs I don't have now")
        ComboBox1.Items.Add("_______________________________________")

        ComboBox1.Items.Add("CD - Data")
        ComboBox1.Items.Add("CD - MP3")
        ComboBox1.Items.Add("CD - Audio")
        ComboBox1.Items.Add("CD - Video")
        ComboBox1.Items.Add("DVD - Data")
        ComboBox1.Items.Add("DVD - Movie")
        ComboBox1.Items.Add("DVD - Music")
        ComboBox1.Items.Add("_______________________________________")

        Dim Cats() As String
        Cats = GetCategories()
        Dim CategoryName As String
        ' Category entries start at index 15, after the last separator. The "Catalog: " prefix is
        ' 9 characters long, and RefreshViews strips it again with Substring(9).
        For Each CategoryName In Cats
            ComboBox1.Items.Add("Catalog: " & CategoryName)
        Next
        ComboBox1.SelectedIndex = 0

        RefreshViews()
    End Sub


#End Region

 
#Region "Refresh Language"
    Public Sub RefreshLanguage()


    End Sub

#End Region


#Region "ToolStrip"

    ''' <summary>
    ''' Buttons are matched by caption text, and under Option Compare Text the match ignores case,
    ''' so renaming a caption stops its action.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
      
        Select Case e.Button.Text
            Case "Remove Disc"
                Call RemoveDisc_Sub()
            Case "Add Disc"
                ' Any earlier adding form is closed before a new one replaces it in
                ' Main1.DiscAddingFrm. The list is reloaded only when that dialog returns OK.
                If Not Main1.DiscAddingFrm Is Nothing Then Main1.DiscAddingFrm.Close()
                Main1.DiscAddingFrm = New DiscAdding
                If Main1.DiscAddingFrm.ShowDialog = Windows.Forms.DialogResult.OK Then
                    RefreshViews()
                End If
            Case "Refresh"
                RefreshViews()
            Case "Share"
                ' Shares the first selected disc, read through DiscNumbers.
                Main1.ShareObject.DiscID = DiscNumbers(ListView1.SelectedIndices(0))
                Main1.ShareObject.LoadInfo()
                Main1.ShareObject.ShowDialog()
            Case "View Disc"
                ' Passes the toolbar arguments on, and the double-click handler does not read
                ' them.
                Call ListView1_DoubleClick(sender, e)
        End Select
    End Sub
#End Region

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        Main1.AboutObject.ShowDialog()

    End Sub

#Region "RefreshViews"

    ''' <summary>
    ''' Loads the "Disc" table for the current filter, then rebuilds both the ListView and
    ''' DiscNumbers from its rows. Type codes 0 to 3 are the CD kinds and 4 to 6 the DVD kinds, in
    ''' the same order as the combo entries. Separator indexes have no case, so no query runs for
    ''' them.
    ''' </summary>
    Private Sub RefreshViews()
        ListView1.Items.Clear()

        Select Case ComboBox1.SelectedIndex
            Case 0 ' All Discs
                Database.Fill("Disc")
            Case 1 ' CDs Only
                Database.Fill("select * from [disc] where [type] = 0 or [type] = 1 or [type] = 2 or [type] = 3", "Disc")
            Case 2 ' DVDs Only
                Database.Fill("select * from [disc] where [type] = 4 or [type] = 5 or [type] = 6", "Disc")
            Case 4 ' Discs I Have
                Database.Fill("select * from [disc] where [placestatus] = 0", "Disc")
            Case 5 ' Discs I don't Have
                Database.Fill("select * from [disc] where [placestatus] = 1", "Disc")
            Case 7 ' CD Data
                Database.Fill("select * from [disc] where [type] = 0", "Disc")
            Case 8 ' CD Mp3
                Database.Fill("select * from [disc] where [type] = 1", "Disc")
            Case 9 ' CD Audio
                Database.Fill("select * from [disc] where [type] = 2", "Disc")
            Case 10 ' CD Video
                Database.Fill("select * from [disc] where [type] = 3", "Disc")
            Case 11 ' DVD Data
                Database.Fill("select * from [disc] where [type] = 4", "Disc")
            Case 12 ' DVD movie
                Database.Fill("select * from [disc] where [type] = 5", "Disc")
            Case 13 ' DVD Music
                Database.Fill("select * from [disc] where [type] = 6", "Disc")
            ' Every category entry falls in this case. For example, "Catalog: Games" becomes
            ' "Games", which is looked up to its id and appended to the query.
            Case Is > 14
                Dim NameOfCategory As String = ComboBox1.SelectedItem.ToString.Substring(9)
                Dim IDofCategory As String = GetIdOfCategory(NameOfCategory)
                Database.Fill("select * from [disc] where [Category] = " & IDofCategory, "Disc")
        End Select

        Dim DiscName As String
        Dim Type As Integer
        Dim Catalog As Integer
        ' When there are no rows, ReDim with -1 gives an empty array, so DiscNumbers stays in step
        ' with an empty list.
        ReDim DiscNumbers(Database.DataSet.Tables("Disc").Rows.Count - 1)
        For b = 0 To Database.DataSet.Tables("Disc").Rows.Count - 1
            ' Columns are read by position: 0 is the id, 1 the name, 3 the type code and 10 the
            ' category id. Val returns 0 for text that does not start with a number.
            DiscNumbers(b) = Val(Database.DataSet.Tables("Disc").Rows(b)(0).ToString)
            DiscName = Database.DataSet.Tables("Disc").Rows(b)(1).ToString
            Type = Val(Database.DataSet.Tables("Disc").Rows(b)(3))
            Catalog = Val(Database.DataSet.Tables("Disc").Rows(b)(10))
            ' The item text is the name and the category name in brackets on a second line, for
            ' example "Backup" & Lf & "[Work]".
            DiscName = DiscName & ControlChars.Lf & "[" & getNameofCategory(Catalog) & "]"
            ListView1.Items.Add(DiscName, Main1.TypeToIconListIndex(Type))
        Next
    End Sub

#End Region


    ''' <summary>
    ''' Buttons that act on a disc are enabled only while at least one item is selected.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        If ListView1.SelectedIndices.Count > 0 Then
            ToolBarButton2.Enabled = True
            ViewDisc.Enabled = True
            RemoveDisc.Enabled = True
        Else
            ToolBarButton2.Enabled = False
            ViewDisc.Enabled = False
            RemoveDisc.Enabled = False
        End If
    End Sub

    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        If ListView1.SelectedIndices(0) > -1 Then
            ' Opens the disc browser on the first selected disc.
            Main1.DiscBrowserObject.LoadDisc(DiscNumbers(ListView1.SelectedIndices(0)))
            Main1.DiscBrowserObject.ShowDialog()
        End If

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' These positions must match the separator rows added in Load.
        Dim SeparatorIndexes() As Integer = {3, 6, 14}
        If Array.LastIndexOf(SeparatorIndexes, ComboBox1.SelectedIndex) = -1 Then
            RefreshViews()
        End If
    End Sub
    ''' <summary>
    ''' All seven menu items follow the selection: disabled when nothing is selected and enabled
    ''' otherwise.
    ''' </summary>
    Private Sub ContextMenu1_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextMenu1.Popup
        If ListView1.SelectedIndices.Count < 1 Then
            MenuItem1.Enabled = False
            MenuItem2.Enabled = False
            MenuItem3.Enabled = False
            MenuItem4.Enabled = False
            MenuItem5.Enabled = False
            MenuItem6.Enabled = False
            MenuItem7.Enabled = False

        Else
            MenuItem1.Enabled = True
            MenuItem2.Enabled = True
            MenuItem3.Enabled = True
            MenuItem4.Enabled = True
            MenuItem5.Enabled = True
            MenuItem6.Enabled = True
            MenuItem7.Enabled = True

        End If

    End Sub

#Region "Context Menu"


    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Call ListView1_DoubleClick(sender, e)
       
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Dim id As Integer = DiscNumbers(ListView1.SelectedIndices(0))
        Dim NewName As String
        ' The input box is prefilled with the current name. An empty answer, which is also what
        ' Cancel returns, leaves the disc unchanged.
        Dim OldName As String = DiscName(id)
        NewName = InputBox("Write the new Disc Name", "EasyDisc " & Main1.Version.ToString, OldName)
        If NewName = "" Then Exit Sub
        RenameDisc(id, NewName)
        RefreshViews()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Call RemoveDisc_Sub()
    End Sub
#End Region

#Region "Disc Removing"

    Private Sub RemoveDisc_Sub()
        If ListView1.SelectedItems.Count = 0 Then Exit Sub
        ' Any answer other than Yes cancels the delete.
        If MsgBox("Are you sure you want to delete selected disc(s)?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "PRITELIX EASY PC 2007") <> vbYes Then Exit Sub
        Dim id As Integer
        ' Walks the selected positions from last to first and removes each disc by the id
        ' DiscNumbers maps it to.
        For a = ListView1.SelectedIndices.Count - 1 To 0 Step -1
            id = DiscNumbers(ListView1.SelectedIndices(a))
            Database_Mod.RemoveDisc(id)
            RefreshViews()
        Next
    End Sub


#End Region

#Region "Searching"

    Private Sub Search_Disc()
        If ListView1.SelectedItems.Count = 0 Then Exit Sub
        Dim DiscID As Integer = DiscNumbers(ListView1.SelectedIndices(0))
        ' DiscOnly set to True, together with the id, limits the search window to this one disc.
        Main1.SearchWindowObject.DiscID = DiscID
        Main1.SearchWindowObject.DiscOnly = True
        Main1.SearchWindowObject.ShowDialog()
    End Sub

#End Region




    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        ' Does the same as the toolbar's Share button.
        Main1.ShareObject.DiscID = DiscNumbers(ListView1.SelectedIndices(0))
        Main1.ShareObject.LoadInfo()
        Main1.ShareObject.ShowDialog()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        Call Search_Disc()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' After the options dialog closes, RefreshLanguage runs on this form.
        Main1.OptionsForm.ShowDialog()
        RefreshLanguage()
    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' When this form was opened with ShowDialog, setting DialogResult closes it and returns OK
        ' to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
