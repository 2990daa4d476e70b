''' <summary>
''' Exercises the grid helpers on a DataGridView inside a panel named GroupBox2. The tests load a
''' three-line CSV with and without a header line and check that an unreadable file leaves the grid
''' as it was. They also save and restore column widths, and fill a mail template from a grid row,
''' checking that %12 is read as one placeholder. The tests share module-level header arrays and a
''' layout file beside the program, so each one builds its own grid and data first.
''' </summary>
Public Class GridTests

    Private Shared Function NewGrid() As DataGridView
        ' The panel and grid names become part of the layout file name that the width test
        ' deletes, so both must keep these values.
        Dim objPanel As New Panel With {.Name = "GroupBox2"}
        ' With AllowUserToAddRows off, Rows.Count equals the data rows, with no placeholder row
        ' for new input.
        Dim objDgv As New DataGridView With {.Name = "dgvData", .AllowUserToAddRows = False}
        objPanel.Controls.Add(objDgv)
        Return objDgv
    End Function

    Private Shared Function WriteCsv() As String
        Dim strFile As String = Path.Combine(Path.GetTempPath(), "csv2mail_test.csv")
        ' The second line quotes a field that contains a space, to check quote removal. The file
        ' is written in Encoding.Default, as the reader expects.
        File.WriteAllText(strFile, "番号,氏名,メール" & vbCrLf & "1,""山田 太郎"",taro@example.com" & vbCrLf & "2,鈴木,hanako@example.com" & vbCrLf, Encoding.Default)
        Return strFile
    End Function

    <Fact>
    Public Sub Csv_loads_with_or_without_a_header_line_and_an_unreadable_file_leaves_the_grid()
        Dim objDgv As DataGridView = NewGrid()

        Assert.Equal(2, basDataGridView2CSVFile.CSV2DGV3(WriteCsv(), objDgv, True))
        Assert.Equal(3, intHeaderCount)
        Assert.Equal({"番号", "氏名", "メール"}, {strHeaderTitle(1), strHeaderTitle(2), strHeaderTitle(3)})
        Assert.Equal(2, objDgv.Rows.Count)
        Assert.Equal("山田 太郎", objDgv.Rows(0).Cells(1).Value)
        Assert.Equal(2, Get_Columns_Number(objDgv, "メール"))
        Assert.Equal("hanako@example.com", objDgv.Rows(1).Cells(Get_Columns_Number(objDgv, strHeaderTitle(3))).Value)

        Assert.Equal(3, basDataGridView2CSVFile.CSV2DGV3(WriteCsv(), objDgv, False))
        Assert.Equal(3, objDgv.Rows.Count)
        Assert.Equal("番号", objDgv.Rows(0).Cells(0).Value)
        Assert.Equal(0, Get_Columns_Number(objDgv, strHeaderTitle(1)))

        ' A missing file returns -1, and the three rows from the previous load stay.
        Assert.Equal(-1, basDataGridView2CSVFile.CSV2DGV3(Path.Combine(Path.GetTempPath(), "no_such.csv"), objDgv, True))
        Assert.Equal(3, objDgv.Rows.Count)
    End Sub

    <Fact>
    Public Sub Column_widths_are_restored_and_a_missing_layout_leaves_the_grid()
        Dim objDgv As DataGridView = NewGrid()
        basDataGridView2CSVFile.CSV2DGV3(WriteCsv(), objDgv, True)
        ' Deleting any saved layout first makes the first SetColInfo find nothing and leave the
        ' width at 150.
        File.Delete(Path.Combine(Get_AppPath2(), My.Application.Info.AssemblyName & "_GroupBox2_dgvData.xml"))

        objDgv.Columns(0).Width = 150
        Assert.Equal(0, SetColInfo(objDgv))
        Assert.Equal(150, objDgv.Columns(0).Width)

        objDgv.Columns(2).Width = 230
        Assert.Equal(0, SaveColInfo(objDgv))
        objDgv.Columns(0).Width = 60
        objDgv.Columns(2).Width = 70

        Assert.Equal(0, SetColInfo(objDgv))
        Assert.Equal({150, 230}, {objDgv.Columns(0).Width, objDgv.Columns(2).Width})
        ' Restoring widths also keeps the display order 0, 1, 2.
        Assert.Equal({0, 1, 2}, {objDgv.Columns(0).DisplayIndex, objDgv.Columns(1).DisplayIndex, objDgv.Columns(2).DisplayIndex})

        objDgv.Columns.Add("c4", "備考")
        ' A fourth column no longer matches the saved three-column layout, so restoring returns
        ' -1, while saving again still succeeds.
        Assert.Equal(-1, SetColInfo(objDgv))
        Assert.Equal(0, SaveColInfo(objDgv))
    End Sub

    <Fact>
    Public Sub A_row_fills_the_chosen_template_and_twelve_is_not_one_then_two()
        Dim objDgv As DataGridView = NewGrid()
        For intI As Integer = 1 To 12
            objDgv.Columns.Add("c" & intI, intI.ToString)
        Next
        objDgv.Rows.Add("a", "b", "c", "d", "e", "f", "g", "h", "i", "j", "k", "L")
        strMailTempName(1) = "ご案内"
        strMailTempSubject(1) = "お知らせ"
        ' %12 must resolve to column 12, "L", rather than to column 1 followed by "2". The
        ' expected "a / L" checks exactly this.
        strMailTempHonbun(1) = "％２ 様" & vbCrLf & "％１ / ％１２"

        Dim strBody As String = Insert_Data(Get_TemplateData_From_Name("ご案内"), Set_Line_Data(objDgv, 0))

        Assert.Equal("b 様" & vbCrLf & "a / L", strBody)
        Assert.Equal("お知らせ", Get_TemplateSubject_From_Name("ご案内"))
        Assert.Equal("", Get_TemplateData_From_Name("ありません"))
    End Sub

End Class
