Imports System.IO
Imports System.Text

Module basDataGridView2CSVFile

    ''' <summary>
    ''' 列数と列タイトル（1 から）。タイトルはグリッドの HeaderText と同じ
    ''' </summary>
    Public intHeaderCount As Integer = 0
    ''' <summary>
    ''' Index 0 is left unused. CSV2DGV3 resizes the array to intHeaderCount + 1 slots, so titles
    ''' sit at 1..intHeaderCount, next to the grid column that got the same text as its header.
    ''' </summary>
    Public strHeaderTitle() As String = {""}

    ''' <summary>
    ''' CSV ファイルをグリッドに読込む。blnHeader が True なら1行目を列タイトルにする。
    ''' 戻り値は読込んだ行数、ファイルが読めないときは -1（グリッドはそのまま）
    ''' </summary>
    Public Function CSV2DGV3(ByVal strFileName As String, ByVal objDgv As DataGridView, ByVal blnHeader As Boolean) As Integer
        Dim strLines() As String
        Dim lstData As New List(Of String())
        Dim intCount As Integer = 0

        Try
            ' Any read failure returns -1 before Columns.Clear runs, so the grid keeps its
            ' previous columns and rows.
            strLines = File.ReadAllLines(strFileName, Encoding.Default)
        Catch ex As Exception
            Return -1
        End Try

        For Each strLine As String In strLines
            If strLine.Length > 0 Then
                ' Fields are cut at every comma, inside quotes or not. After the cut only a
                ' field's outer pair of quotes is removed, so `"x"` becomes x.
                Dim strFields() As String = strLine.Split(","c)
                For intI As Integer = 0 To strFields.Length - 1
                    ' ダブルクォーテーションで囲まれた項目は外す
                    If strFields(intI).Length >= 2 AndAlso strFields(intI).StartsWith("""") AndAlso strFields(intI).EndsWith("""") Then
                        strFields(intI) = strFields(intI).Substring(1, strFields(intI).Length - 2)
                    End If
                Next
                lstData.Add(strFields)
                ' The widest line sets the column count. For lines of 3 and 5 fields, five columns
                ' are made, and the shorter row leaves its trailing cells empty.
                intCount = Math.Max(intCount, strFields.Length)
            End If
        Next

        objDgv.Columns.Clear()
        intHeaderCount = intCount
        ReDim strHeaderTitle(intCount)
        For intI As Integer = 1 To intCount
            strHeaderTitle(intI) = intI.ToString
            ' With a header, titles come from the first kept line. Where that line has fewer
            ' fields than the widest line, the extra columns keep their number as title.
            If blnHeader AndAlso lstData.Count > 0 AndAlso intI <= lstData(0).Length Then strHeaderTitle(intI) = lstData(0)(intI - 1)
            objDgv.Columns.Add("Column" & intI.ToString, strHeaderTitle(intI))
        Next

        If blnHeader AndAlso lstData.Count > 0 Then lstData.RemoveAt(0)
        For Each strFields As String() In lstData
            objDgv.Rows.Add(strFields)
        Next

        ' The header line is not counted: three data lines read with blnHeader True return 2.
        Return lstData.Count
    End Function

End Module
