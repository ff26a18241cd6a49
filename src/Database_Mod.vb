Option Compare Text
Imports EasyPC2007.Data
Module Database_Mod
    ''' <summary>
    ''' Opens the connection as soon as the module is first used.
    ''' </summary>
    Public Database As New DataBase("easypc2007.mdb")
#Region "Category"
    Public Function GetCategories() As String()
        Database.Fill("select [CategoryName] from [Category] where [ID] > 0", "Category")
        ' Rows with ID 0 or below are left out by the query. With no matching rows Idx is -1 and
        ' Dim Cats(-1) makes an empty array, so the loop is skipped and an empty array is
        ' returned.
        Dim Idx As Integer = Database.DataSet.Tables("Category").Rows.Count - 1
        Dim Cats(Idx) As String
        For x As Integer = 0 To Idx
            Cats(x) = Database.DataSet.Tables("Category").Rows(x)(0)
        Next
        Return Cats
    End Function
    Public Function getNameofCategory(ByVal Cat As Integer) As String
        Database.Fill("Category")
        For i As Integer = 0 To Database.DataSet.Tables("Category").Rows.Count - 1
            ' Column 0 is compared as a number through Val and column 1 is the returned name; with
            ' no match the text "0" is returned.
            If Val(Database.DataSet.Tables("Category").Rows(i)(0)) = Cat Then
                Return Database.DataSet.Tables("Category").Rows(i)(1).ToString
            End If
        Next
        Return "0"
    End Function
    Public Function AddCategory(ByVal CategoryName As String)
        ' The name is bound to the ? parameter, so quotes in it need no escaping.
        Database.ExecuteNonQuery("insert into [Category]([CategoryName]) values(?)", CategoryName)
    End Function
    Public Function GetIdOfCategory(ByVal Cat As String) As String
        Database.Fill("Category")
        For i As Integer = 0 To Database.DataSet.Tables("Category").Rows.Count - 1
            ' Compared case-insensitively under Option Compare Text, so "Games" finds a category
            ' stored as "games"; the ID comes back as text, or "0" when none match.
            If Database.DataSet.Tables("Category").Rows(i)(1).ToString = Cat Then
                Return Database.DataSet.Tables("Category").Rows(i)(0).ToString
            End If
        Next
        Return "0"
    End Function
#End Region

#Region "Disc"
    Public Function AddDisc(ByVal Name As String, _
                            ByVal Label As String, _
                            ByVal Type As Integer, _
                            ByVal Category As Integer, _
                            ByVal Day As Integer, _
                            ByVal Month As Integer, _
                            ByVal Year As Integer, _
                            ByVal Size As Long, _
                            ByVal Description As String) As Integer
        ' Line breaks become the two characters \ and n so the description is stored on one line;
        ' DiscDescription turns them back. For example, "a" & vbCrLf & "b" is stored as a\nb.
        Dim FormattedDescription As String = Description.Replace(vbCrLf, "\n") ' formating
        Dim SQL As String
        ' OLE DB placeholders are positional, so Name, Label and FormattedDescription must be passed
        ' below in the same order as the three ? marks. Place and PlaceStatus always start at 0,
        ' and Size is written as a quoted literal.
        SQL = "Insert into [Disc]([DiscName],[Label],[Type],[Category],[DateDay],[DateMonth],[DateYear],[Place],[PlaceStatus],[Size],[Description]) Values(" & _
                                 "?," & _
                                 "?," & _
                                 Type.ToString & "," & _
                                 Category.ToString & "," & _
                                 Day.ToString & "," & _
                                 Month.ToString & "," & _
                                 Year.ToString & "," & _
                                 "0,0,'" & _
                                 Size.ToString & "'," & _
                                 "?)"
        ' A failed insert gives 0, so nothing is stored under another disc's ID.
        If Database.ExecuteNonQuery(SQL, Name, Label, FormattedDescription) = 0 Then Return 0
        ' ORDER BY [ID] makes the last row the highest disc ID, which is returned as the new disc's
        ' ID.
        Database.Fill("select [ID] from [Disc] ORDER BY [ID]", "Disc")
        Return Val(Database.DataSet.Tables("Disc").Rows(Database.DataSet.Tables("Disc").Rows.Count - 1)(0).ToString)
    End Function
    Public Function AddFolder(ByVal DiscID As Integer, ByVal Path As String) As Integer
        Dim SQL As String = "Insert into [Folder]([DiscID],[Path]) Values(" & _
                            DiscID.ToString & ",?)"
        ' Paths are lower-cased before storing. The ID returned below is the highest folder ID on
        ' this disc, which is the row just inserted.
        Database.ExecuteNonQuery(SQL, Path.ToLower)
        Database.Fill("select [ID] from [Folder] where [discid] = " & DiscID.ToString & " ORDER BY [ID]", "Folder")
        Return Val(Database.DataSet.Tables("Folder").Rows(Database.DataSet.Tables("Folder").Rows.Count - 1)(0).ToString)
    End Function
    Public Sub AddFile(ByVal DiscID As Integer, _
                       ByVal FileName As String, _
                       ByVal FolderID As Integer, _
                       ByVal Size As Long)
        Dim SQL As String
        SQL = "Insert into [File]([DiscID],[FileName],[FolderID],[Size]) values(" & _
                                  DiscID.ToString & ",?," & _
                                  FolderID.ToString & "," & _
                                  Size.ToString & ")"
        ' The folder ID links the file to a row made by AddFolder; unlike AddDisc, Size goes in as
        ' an unquoted number.
        Database.ExecuteNonQuery(SQL, FileName.ToLower)
    End Sub
    Public Function NoOfDisc() As Integer
        ' Loads every Disc row with select * only to count them, replacing whatever "Disc" table
        ' an earlier call left.
        Database.Fill("Disc")
        Return Database.DataSet.Tables("Disc").Rows.Count
    End Function
    ''' <summary>
    ''' The disc row and all Folder and File rows with that DiscID are removed by three separate
    ''' statements.
    ''' </summary>
    Public Function RemoveDisc(ByVal ID As Integer)
        ' delete the Disc from the Disc table
        Database.ExecuteNonQuery("Delete from [Disc] where [ID] = " & ID.ToString)
        Database.ExecuteNonQuery("Delete from [Folder] where [DiscID] = " & ID.ToString)
        Database.ExecuteNonQuery("Delete from [File] where [DiscID] = " & ID.ToString)
    End Function
    ''' <summary>
    ''' Returns Nothing when no disc has this ID, because the function ends without a Return;
    ''' DiscLabel, DiscSize and DiscType follow the same pattern.
    ''' </summary>
    Public Function DiscName(ByVal ID As Integer) As String
        Database.Fill("select [DiscName] from [Disc] where [ID] = " & ID.ToString, "Disc")
        If Database.DataSet.Tables("Disc").Rows.Count > 0 Then
            Return Database.DataSet.Tables("Disc").Rows(0)(0).ToString
        End If
    End Function
    Public Function DiscLabel(ByVal ID As Integer) As String
        Database.Fill("select [Label] from [Disc] where [ID] = " & ID.ToString, "Disc")
        If Database.DataSet.Tables("Disc").Rows.Count > 0 Then
            Return Database.DataSet.Tables("Disc").Rows(0)(0).ToString
        End If
    End Function
    Public Function DiscSize(ByVal ID As Integer) As String
        Database.Fill("select [Size] from [Disc] where [ID] = " & ID.ToString, "Disc")
        If Database.DataSet.Tables("Disc").Rows.Count > 0 Then
            Return Database.DataSet.Tables("Disc").Rows(0)(0).ToString
        End If
    End Function
    Public Function DiscType(ByVal ID As Integer) As String
        Database.Fill("select [Type] from [Disc] where [ID] = " & ID.ToString, "Disc")
        If Database.DataSet.Tables("Disc").Rows.Count > 0 Then
            Return Database.DataSet.Tables("Disc").Rows(0)(0).ToString
        End If
    End Function
    Public Function DiscDescription(ByVal ID As Integer) As String
        Database.Fill("select [Description] from [Disc] where [ID] = " & ID.ToString, "Disc")
        If Database.DataSet.Tables("Disc").Rows.Count > 0 Then
            ' Turns the \n markers written by AddDisc back into line breaks.
            Return Database.DataSet.Tables("Disc").Rows(0)(0).ToString.Replace("\n", vbCrLf)
        End If
    End Function
    Public Function NoOfFiles(ByVal ID As Integer) As Integer
        ' Selects whole rows only to count them; the result goes into "files", the same table that
        ' FolderFiles and SearchFiles return.
        Database.Fill("select * from [file] where [DiscID] = " & ID.ToString, "files")
        Return Database.DataSet.Tables("files").Rows.Count
    End Function
    Public Function NoOfFolders(ByVal ID As Integer) As Integer
        Database.Fill("select * from [folder] where [DiscID] = " & ID.ToString, "folder")
        Return Database.DataSet.Tables("folder").Rows.Count
    End Function
    Public Function DiscInfo(ByVal ID As Integer) As String
        ' Fields are read by position from select *, so the text depends on the column order of
        ' the Disc table. The size text goes through Val and CLng before SizeLabel formats it, and
        ' Nothing is returned when no disc matches.
        Database.Fill("select * from [Disc] where [ID] = " & ID.ToString, "Disc")
        If Database.DataSet.Tables("Disc").Rows.Count > 0 Then
            Dim strInfo As String ' used to store the disc info
            strInfo = "DiscName: " & Database.DataSet.Tables("Disc").Rows(0)(1).ToString & vbLf
            strInfo &= "Volume Label: " & Database.DataSet.Tables("Disc").Rows(0)(2).ToString & vbLf
            strInfo &= "DateAdded: " & _
                       Database.DataSet.Tables("Disc").Rows(0)(4).ToString & "/" & _
                       Database.DataSet.Tables("Disc").Rows(0)(5).ToString & "/" & _
                       Database.DataSet.Tables("Disc").Rows(0)(6).ToString & vbLf
            strInfo &= "Size: " + SizeLabel(CLng(Val(Database.DataSet.Tables("Disc").Rows(0)(7).ToString))) + vbLf
            strInfo &= "Description: " & Database.DataSet.Tables("Disc").Rows(0)(9).ToString
            Return strInfo
        End If
    End Function
    Public Function FolderPath(ByVal ID As Integer) As String
        Database.Fill("select [Path] from [Folder] where [ID] = " & ID.ToString, "Folder")
        If Database.DataSet.Tables("Folder").Rows.Count > 0 Then
            Return Database.DataSet.Tables("Folder").Rows(0)(0).ToString
        End If
    End Function
    Public Function FolderID(ByVal FolderPath As String, ByVal DiscID As Integer) As Integer
        ' The path is bound to the ? parameter, so quotes in it need no escaping; with no match
        ' the function returns 0, the Integer default.
        Database.Fill("select [ID] from [Folder] where [Path] = ? AND [DiscID] = " & DiscID.ToString, "Folder", FolderPath)
        If Database.DataSet.Tables("Folder").Rows.Count > 0 Then
            Return Val(Database.DataSet.Tables("Folder").Rows(0)(0).ToString)
        End If
    End Function
    Public Sub RenameDisc(ByVal DiscID As Integer, ByVal NewName As String)
        ' NewName is bound as a parameter, while the ID is written into the SQL text as a number.
        Database.ExecuteNonQuery("update [Disc] set [DiscName] = ? where [ID] = " & DiscID.ToString, NewName)
    End Sub
    Public Function DiscFolders(ByVal DiscID As Integer) As String()
        ' In the order they were stored, so a folder comes after the folder that holds it.
        Database.Fill("select [Path] from [Folder] where [DiscID] = ? ORDER BY [ID]", "Folder", DiscID)
        ' With no folders the upper bound is -1, giving an empty array.
        Dim Paths(Database.DataSet.Tables("Folder").Rows.Count - 1) As String
        For x As Integer = 0 To Paths.Length - 1
            Paths(x) = Database.DataSet.Tables("Folder").Rows(x)(0).ToString
        Next
        Return Paths
    End Function
    Public Function FolderFiles(ByVal FolderID As Integer) As DataTable
        ' The returned DataTable is the one in the shared DataSet. A later Fill into "files"
        ' removes it from the DataSet, but the object still holds these rows.
        Database.Fill("select [FileName],[Size] from [File] where [FolderID] = ? ORDER BY [FileName]", "files", FolderID)
        Return Database.DataSet.Tables("files")
    End Function
    Public Function SearchFiles(ByVal Text As String, ByVal DiscID As Integer, ByVal DiscOnly As Boolean) As DataTable
        ' File names are stored in lower case. Columns: name, folder ID, size.
        Dim SQL As String = "select [FileName],[FolderID],[Size] from [File] where [FileName] like ?"
        If DiscOnly Then
            ' Parameters bind in order, pattern first and then DiscID. For example, Text "Read"
            ' becomes "%read%", which matches names such as "readme.txt" on that disc.
            Database.Fill(SQL & " and [DiscID] = ?", "files", "%" & Text.ToLower & "%", DiscID)
        Else
            Database.Fill(SQL, "files", "%" & Text.ToLower & "%")
        End If
        Return Database.DataSet.Tables("files")
    End Function
#End Region
End Module
