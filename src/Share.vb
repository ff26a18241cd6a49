Imports EasyPC2007.Database_Mod

Public Class Share
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

    Public DiscID As Integer

    Public Sub LoadInfo()
        TextBox1.Text = DiscInfo(DiscID).Replace(vbLf, vbCrLf)
    End Sub
End Class
