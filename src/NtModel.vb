' Holds one row of string fields. The row is filled either from a data reader through
' DataReaderEx.SetProperties or, by the parameterless constructor, set to empty strings.
Imports ConvenientLib.Common.Sqls

Public Class NtModel
    Public Property Ymd As String
    Public Property Time As String
    Public Property Title As String
    Public Property Neyong As String
    Public Property Gubun As String
    Public Property Exe As String
    Public Property Notice As String
    Public Property Index As String
    Public Property Filename As String
    Public Property Fileetc As String
    Public Property Etc1 As String
    Public Property Etc2 As String
    Public Property Etc3 As String

    Sub New(dr As IDataReader)
        DataReaderEx.SetProperties(Me, dr)
    End Sub

    Sub New()
        ' Clear sets every property to an empty string, so a new instance holds no Nothing values.
        Me.Clear()
    End Sub

    Private Sub Clear()
        Ymd = ""
        Time = ""
        Title = ""
        Neyong = ""
        Gubun = ""
        Exe = ""
        Notice = ""
        Index = ""
        Filename = ""
        Fileetc = ""
        Etc1 = ""
        Etc2 = ""
        Etc3 = ""
    End Sub
End Class
