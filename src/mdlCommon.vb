Namespace Global.cls共通処理

    ''' <summary>
    ''' 共通処理: システム情報 (発行元の会社名・住所・TEL・FAX)
    ''' </summary>
    Public Module mdlCommon
        ''' <summary>
        ''' Filled by PrintReport from the data file's SYSTM table before either report is created.
        ''' </summary>
        Public gobjSystem As New clsSystem
    End Module

    Public Class clsSystem
        ''' <summary>
        ''' After PrintReport runs, this holds one element for each SYSTM row.
        ''' </summary>
        Public mudtSYSTM() As udtSYSTM
    End Class

    Public Structure udtSYSTM
        Public mstrNM As String
        Public mstrADDR1 As String
        Public mstrADDR2 As String
        Public mstrTEL As String
        Public mstrFAX As String
    End Structure

End Namespace
