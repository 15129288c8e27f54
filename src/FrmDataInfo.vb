''' <summary>
''' Shows one log file's header details in labels and its measurement rows in an editable grid, then
''' pushes every accepted edit back to the shared graph data. Only columns 2 to 4 can be edited.
''' CellValidating checks the typed value against per-column limits before it is committed.
''' CellEndEdit then copies the committed value into Graph_DataSet, into the matching
''' EditMeasureData element and onto the chart. DataLoadFlag stays False until the grid's first
''' binding completes, so CellValidated logs only after that point.
''' </summary>
Public Class FrmDataInfo

    Private DataLoadFlag As Boolean

    Private Sub FrmDataInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Cleared on every load and set again only by DataBindingComplete, so validation events
        ' raised while the grid is being filled are not logged.
        DataLoadFlag = False

        '↓↓↓↓↓ Inside Log File Information ↓↓↓↓↓
        With LogFileInfo

            LblFileName.Text = .FileName
            LblStartDateTime.Text = .LogFileData.StartDateTime.ToString(LOGFILE_DATETIME_FORMAT)
            LblEndDateTime.Text = .LogFileData.EndDateTime.ToString(LOGFILE_DATETIME_FORMAT)
            LblMeasureLocation.Text = .MeasureLocation
            LblPerson.Text = .Person
            LblComment.Text = ""
            ' Each comment line is followed by a line break, so the label ends with a trailing
            ' blank line, and an empty Comment array leaves the label empty.
            For i As Integer = 0 To .Comment.Length - 1
                LblComment.Text &= .Comment(i) & vbCrLf
            Next

        End With
        '↑↑↑↑↑ Inside Log File Information ↑↑↑↑↑

        '↓↓↓↓↓ Inside Measure Data ↓↓↓↓↓


        Dim DtaSet As DataSet

        DtaSet = Get_EditMeasureData()

        With DgvMeasureData
            .DataSource = DtaSet
            ' The grid binds to the first table by its name, so Get_EditMeasureData must return a
            ' DataSet with at least one table.
            .DataMember = DtaSet.Tables(0).TableName
            .EditMode = DataGridViewEditMode.EditOnEnter
            .ReadOnly = True
            .ReadOnly = False
            ' Mono's ReadOnly setter leaves the columns' and rows' own ReadOnly (set in the designer)
            ' as they are, where .NET's clears them; they are cleared here.
            For Each Col As DataGridViewColumn In .Columns : Col.ReadOnly = False : Next
            For Each Row As DataGridViewRow In .Rows : Row.ReadOnly = False : Next
            ' Locking columns 0 and 1 leaves only columns 2 to 4 editable, which are the only
            ' columns the validation and end-edit handlers act on.
            .Columns(0).ReadOnly = True
            .Columns(1).ReadOnly = True
        End With
    End Sub

    Private Sub DgvMeasureData_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DgvMeasureData.CellBeginEdit
        With DgvMeasureData.CurrentCell
            Console.WriteLine("({0},{1}):編集開始={2}", .ColumnIndex, .RowIndex, .Value)
        End With
    End Sub

    Private Sub DgvMeasureData_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles DgvMeasureData.CellValidating

        Dim UpperValue As Single
        Dim LowerValue As Single

        With DgvMeasureData.CurrentCell
            Console.WriteLine("({0},{1}):確認開始={2}", .ColumnIndex, .RowIndex, .EditedFormattedValue)

            ' Columns outside 2 to 4 leave both limits at zero, but the check below skips those
            ' columns anyway.
            Select Case .ColumnIndex
                Case 2
                    LowerValue = EDIT_VALUE_VELO_MIN : UpperValue = EDIT_VALUE_VELO_MAX
                Case 3
                    LowerValue = EDIT_VALUE_TEMP_MIN : UpperValue = EDIT_VALUE_TEMP_MAX
                Case 4
                    LowerValue = EDIT_VALUE_HUMI_MIN : UpperValue = EDIT_VALUE_HUMI_MAX
            End Select

            If .ColumnIndex >= 2 And .ColumnIndex <= 4 Then
                If IsNumeric(.EditedFormattedValue) Then
                    ' The limits are inclusive: if the limits were 0 and 50, then 50 would pass
                    ' and 50.1 would be rejected.
                    If CSng(.EditedFormattedValue) < LowerValue Or CSng(.EditedFormattedValue) > UpperValue Then
                        Call DispMessage_Error_DataValue()
                        e.Cancel = True

                    End If
                Else
                    ' Non-numeric text, including an empty cell, is rejected without a message,
                    ' and focus stays in the cell until a valid value is entered.
                    e.Cancel = True
                End If
            End If

        End With
    End Sub

    Private Sub DgvMeasureData_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles DgvMeasureData.CellValidated
        If DataLoadFlag = True Then
            With DgvMeasureData.CurrentCell
                Console.WriteLine("({0},{1}):確認終了={2}", .ColumnIndex, .RowIndex, .EditedFormattedValue)
            End With
        End If
    End Sub

    Private Sub DgvMeasureData_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DgvMeasureData.CellEndEdit
        With DgvMeasureData.CurrentCell
            Console.WriteLine("({0},{1}):編集終了={2}", .ColumnIndex, .RowIndex, .Value)

            Select Case .ColumnIndex
                Case 2
                    ' Grid column n maps to graph table column n-1. The same row index is used for
                    ' the grid, the table and EditMeasureData, so all three must stay in the same
                    ' row order.
                    Graph_DataSet.Tables(0).Rows(.RowIndex)(1) = .Value
                    EditMeasureData(.RowIndex).Velo = CSng(.Value)
                    ' Rebinding the chart redraws it with the new value.
                    FrmDispGraph.Chart1.DataBind()
                Case 3
                    Graph_DataSet.Tables(0).Rows(.RowIndex)(2) = .Value
                    EditMeasureData(.RowIndex).Temp = CSng(.Value)
                    FrmDispGraph.Chart1.DataBind()
                Case 4
                    Graph_DataSet.Tables(0).Rows(.RowIndex)(3) = .Value
                    EditMeasureData(.RowIndex).Humi = CSng(.Value)
                    FrmDispGraph.Chart1.DataBind()
            End Select
        End With
    End Sub


    ''' <summary>
    ''' Raised once DataSource and DataMember have filled the grid, which turns on CellValidated
    ''' logging.
    ''' </summary>
    Private Sub DgvMeasureData_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles DgvMeasureData.DataBindingComplete
        DataLoadFlag = True
    End Sub
End Class
