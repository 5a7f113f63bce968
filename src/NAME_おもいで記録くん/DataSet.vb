' Defines a data set with one record table whose rows are keyed by their date, so each day holds
' at most one record; the record form finds, adds and removes rows through that key.
Namespace NAME_おもいで記録くん
''' <summary>
''' 記録データセット（記録日ごとに１件の記録テーブル）
''' </summary>
Public Class DataSet
    Inherits System.Data.DataSet

    Public Sub New()
        Me.DataSetName = "DataSet"
        Me.Tables.Add(New DT_記録DataTable)
    End Sub

    ''' <summary>
    ''' 記録テーブル
    ''' </summary>
    Public Class DT_記録DataTable
        Inherits System.Data.DataTable

        Public Sub New()
            MyBase.New("DT_記録")
            Me.Columns.Add("記録日", GetType(Date))
            Me.Columns.Add("西暦年", GetType(Integer))
            Me.Columns.Add("表示用記録日", GetType(String))
            Me.Columns.Add("タイトル", GetType(String))
            Me.Columns.Add("内容", GetType(String))
            Me.Columns.Add("フォルダ", GetType(String))
            ' Rows.Find depends on this key; a second row with an existing date is refused by the
            ' table.
            Me.PrimaryKey = New DataColumn() {Me.Columns("記録日")}
        End Sub
    End Class
End Class
End Namespace
