Namespace NAME_おもいで記録くん
''' <summary>
''' XML操作クラス
''' </summary>
Public Class XMLACCESS
    ''' <summary>
    ''' テーブルをスキーマ付きXMLでファイルに書き込む
    ''' </summary>
    Public Sub XMLCREATE(ByVal 依頼_テーブル As DataTable, ByVal 依頼_ファイル As String)
        依頼_テーブル.WriteXml(依頼_ファイル, XmlWriteMode.WriteSchema)
    End Sub

    ''' <summary>
    ''' XMLファイルをテーブルに読み込む
    ''' </summary>
    Public Sub XMREAD(ByVal 依頼_テーブル As DataTable, ByVal 依頼_ファイル As String)
        依頼_テーブル.ReadXml(依頼_ファイル)
    End Sub
End Class
End Namespace
