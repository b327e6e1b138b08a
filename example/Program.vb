' Builds a form laid out for the 768-pixel design height, adjusts it to this screen and shows it.
Module Program

    Sub Main()
        ' The form's own size is scaled here, since adjusting its controls later leaves the form's
        ' bounds unchanged.
        Dim form As New Form With {.Text = "AdjustForm example", .Size = AdjustForm.AdjustSizeByScreenResolution(New Size(800, 600))}
        Dim title As New Label With {.Text = "Title", .Bounds = New Rectangle(20, 20, 400, 50), .Font = New Font(FontFamily.GenericSansSerif, 20)}
        Dim note As New Label With {.Text = "Small note", .Bounds = New Rectangle(20, 80, 300, 24), .Font = New Font(FontFamily.GenericSansSerif, 9)}
        Dim lvw As New ListView With {.View = View.Details, .Bounds = New Rectangle(20, 120, 600, 300)}
        lvw.Columns.Add("Name", 200)
        lvw.Columns.Add("Value", 150)
        lvw.Items.Add("Width").SubItems.Add("800")
        lvw.Items.Add("Height").SubItems.Add("600")
        ' Controls must be on the form before the adjustment call, which walks only the form's
        ' direct children.
        form.Controls.AddRange({title, note, lvw})

        AdjustForm.AdjustControlByScreenResolution(form)
        ' Column widths get their own call; at a 600/768 ratio, 200 and 150 become 156 and 117.
        AdjustForm.AdjustColumnInListviewByScreenResolution(lvw)

        ' Scaled values are printed before showing the form, for checking in the console.
        Console.WriteLine("form: {0} x {1}", form.Width, form.Height)
        For Each ctrl As Control In form.Controls
            Console.WriteLine("{0}: {1}, font {2}pt", ctrl.GetType().Name, ctrl.Bounds, ctrl.Font.Size)
        Next
        For Each column As ColumnHeader In lvw.Columns
            Console.WriteLine("column {0}: {1}", column.Text, column.Width)
        Next
        Application.Run(form)
    End Sub
End Module
