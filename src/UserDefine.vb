''' <summary>
''' Screen identifiers; GraphParentForm stores one to record which screen opened the graph view.
''' </summary>
Public Class UserDefine
    ' 画面の識別
    Public Enum enumFORM As Integer
        FORM_MAIN
        FORM_FILE_MANAGE
    End Enum
End Class
