''' <summary>
''' The program's one object, Main1: it holds the dialogs that the disc table opens.
''' </summary>
Public Class CDMan
    Public DiscAddingFrm As DiscAdding
    Public ShareObject As New Share
    Public DiscBrowserObject As New DiscBrowser
    Public SearchWindowObject As New SearchWindow
    Public OptionsForm As New Options
    Public AboutObject As New About
    Public ReadOnly Version As Version = GetType(CDMan).Assembly.GetName().Version

    ''' <summary>
    ''' ImageList2 holds a CD icon (0) and a DVD icon (1); types 0 to 3 are CDs, 4 to 6 DVDs.
    ''' </summary>
    Public Function TypeToIconListIndex(ByVal Type As Integer) As Integer
        If Type >= 4 Then Return 1
        Return 0
    End Function
End Class

Module Main_Mod
    Public Main1 As CDMan
    ' In type code order 0 to 6.
    Public ReadOnly DiscTypeNames() As String = {"CD - Data", "CD - MP3", "CD - Audio", "CD - Video", "DVD - Data", "DVD - Movie", "DVD - Music"}

    Public Sub Main()
        Main1 = New CDMan
        Dim Table As New DiscTable
        Table.Main = Main1
        Table.ShowDialog()
    End Sub

    Public Function SizeLabel(ByVal Size As Long) As String
        If Size < 1024 Then Return Size.ToString & " bytes"
        If Size < 1024 ^ 2 Then Return Format(Size / 1024, "0.##") & " KB"
        If Size < 1024 ^ 3 Then Return Format(Size / 1024 ^ 2, "0.##") & " MB"
        Return Format(Size / 1024 ^ 3, "0.##") & " GB"
    End Function
End Module
