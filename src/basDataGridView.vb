' Helpers for DataGridView controls: find a column by its header text, join one row's cell values
' into comma-separated text, and save and restore each column's width and display order.
' SaveColInfo and SetColInfo build the same file path from the assembly name, the grid's parent
' name and the grid name. Between them they exchange a ColWidths object serialized as XML, so a
' saved layout is read back only by the grid with the same names.
Imports System
Imports System.Text
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.Data.SqlServerCe
Imports System.Windows.Forms
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization

Public Module basDataGridView
    ''' <summary>
    ''' 関連項目名のカラム番号を返す
    ''' </summary>
    ''' <param name="objDgv"></param>
    ''' <param name="strWData"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Get_Columns_Number(ByVal objDgv As DataGridView, ByVal strWData As String) As Integer
        ' -1 is returned when no header matches. Otherwise the loop stops at the first matching
        ' index.
        Dim intwX As Integer = -1
        With objDgv
            For intCnt As Integer = 0 To objDgv.Columns.Count - 1
                If .Columns(intCnt).HeaderText = strWData Then
                    intwX = intCnt
                    Exit For
                End If
            Next
        End With
        Return intwX

    End Function
    ''' <summary>
    ''' ヘッダー行を背景のアイテムをデータ化
    ''' </summary>
    ''' <param name="objDgv"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Set_Line_Data(ByVal objDgv As DataGridView, ByVal intwY As Integer) As String
        Dim strWData As String = ""
        With objDgv
            For intCnt As Integer = 0 To objDgv.Columns.Count - 1
                If intCnt = 0 Then
                    ' The first cell starts the text with no leading comma and each later cell
                    ' adds one, so cells A, B, C give "A,B,C".
                    strWData = CType(.Rows(intwY).Cells(intCnt).Value, String)
                Else
                    strWData = strWData & "," & .Rows(intwY).Cells(intCnt).Value
                End If
            Next
        End With
        Return strWData
    End Function

    Public Function SetColInfo(ByVal objDgv As DataGridView) As Integer
        Dim intRtn As Integer = 0

        Try
            Dim myFile As String = Get_AppPath2() & "\" & My.Application.Info.AssemblyName & "_" & objDgv.Parent.Name & "_" & objDgv.Name & ".xml"
            ' With no saved file the function exits and returns 0, and the grid keeps its current
            ' layout.
            If System.IO.File.Exists(myFile) = False Then Exit Function
            Using objSr As New StreamReader(myFile, Encoding.Default)
                Dim objXs As New XmlSerializer(GetType(ColWidths))
                Dim objCW As ColWidths = CType(objXs.Deserialize(objSr), ColWidths)
                ' Arrays are read by column index, so a saved file with fewer entries than the
                ' grid has columns throws, and the catch reports -1.
                For intCnt As Integer = 0 To objDgv.Columns.Count - 1
                    objDgv.Columns(intCnt).Width = objCW.Widths(intCnt)
                    objDgv.Columns(intCnt).DisplayIndex = objCW.DisplayIndex(intCnt)
                Next
            End Using
        Catch ex As Exception
            intRtn = -1
        End Try

        Return intRtn
    End Function

    Public Function SaveColInfo(ByVal objDgv As DataGridView) As Integer
        Dim intRtn As Integer = 0
        Try
      
            Dim myFile As String = Get_AppPath2() & "\" & My.Application.Info.AssemblyName & "_" & objDgv.Parent.Name & "_" & objDgv.Name & ".xml"
            Dim objCW As New ColWidths
            ReDim objCW.Widths(objDgv.Columns.Count - 1)
            ReDim objCW.DisplayIndex(objDgv.Columns.Count - 1)
            For intCnt As Integer = 0 To objDgv.Columns.Count - 1
                objCW.Widths(intCnt) = objDgv.Columns(intCnt).Width
                objCW.DisplayIndex(intCnt) = objDgv.Columns(intCnt).DisplayIndex
            Next
            Dim objXs As New XmlSerializer(GetType(ColWidths))
            ' FileMode.Create replaces any layout saved earlier for this grid.
            Dim objFs As New FileStream(myFile, FileMode.Create)
            objXs.Serialize(objFs, objCW)
            objFs.Close()
        Catch ex As Exception
            intRtn = -1
        End Try
        Return intRtn
    End Function


    ''' <summary>
    ''' Serialized layout: element i of each array holds the Width and DisplayIndex of column i.
    ''' </summary>
    Public Class ColWidths
        Public Widths() As Integer
        Public DisplayIndex() As Integer
    End Class
End Module
