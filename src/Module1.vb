Module Module1

    Sub Main(args As String())
        ' Each line of the file is one scenario: 12 comma-separated fields, one per column.
        If args.Length > 0 Then
            For Each line As String In IO.File.ReadAllLines(args(0), Text.Encoding.UTF8)
                Form6.DataGridView1.Rows.Add(line.Split(","c))
            Next
        End If
        Application.Run(Form6)
    End Sub
End Module
