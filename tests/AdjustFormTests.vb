' Run on a 1024x600 screen: the ratio is 600/768 = 0.78125 and fonts up to 10pt are kept.
Public Class AdjustFormTests

    <Fact>
    Public Sub SizeIsScaledToThePrimaryScreen()
        ' 800 and 600 times 0.78125 give 625 and 468.75; expecting 469 shows results are rounded
        ' to nearest.
        Assert.Equal(New Size(625, 469), AdjustForm.AdjustSizeByScreenResolution(New Size(800, 600)))
    End Sub

    <Fact>
    Public Sub DirectChildrenAreMovedResizedAndLargeFontsShrunk()
        Using form As New Form With {.Bounds = New Rectangle(0, 0, 800, 600)}
            Dim large As New Label With {.Bounds = New Rectangle(100, 200, 160, 64), .Font = New Font(FontFamily.GenericSansSerif, 12)}
            Dim small As New Button With {.Bounds = New Rectangle(32, 64, 96, 32), .Font = New Font(FontFamily.GenericSansSerif, 10)}
            Dim panel As New Panel With {.Bounds = New Rectangle(320, 128, 256, 192)}
            Dim inner As New Button With {.Bounds = New Rectangle(16, 16, 64, 32)}
            panel.Controls.Add(inner)
            form.Controls.AddRange({large, small, panel})
            ' Copied before the call so the last assertion can show the form's own bounds stay
            ' unchanged.
            Dim formBounds As Rectangle = form.Bounds

            AdjustForm.AdjustControlByScreenResolution(form)

            ' Each value times 0.78125: 100, 200, 160, 64 give 78.125, 156.25, 125, 50, rounded to
            ' this rectangle; 12pt becomes 9.375pt.
            Assert.Equal(New Rectangle(78, 156, 125, 50), large.Bounds)
            Assert.Equal(9.375F, large.Font.Size)
            Assert.Equal(New Rectangle(25, 50, 75, 25), small.Bounds)
            Assert.Equal(10.0F, small.Font.Size)
            Assert.Equal(New Rectangle(250, 100, 200, 150), panel.Bounds)
            ' The nested button keeps its bounds, so only the form's direct children are adjusted,
            ' not their descendants.
            Assert.Equal(New Rectangle(16, 16, 64, 32), inner.Bounds)
            Assert.Equal(formBounds, form.Bounds)
        End Using
    End Sub

    <Fact>
    Public Sub ListViewColumnsAreScaled()
        Using lvw As New ListView
            lvw.Columns.Add("A", 100)
            lvw.Columns.Add("B", 200)

            AdjustForm.AdjustColumnInListviewByScreenResolution(lvw)

            ' 100 and 200 scale to 78.125 and 156.25, stored as whole widths 78 and 156.
            Assert.Equal(78, lvw.Columns(0).Width)
            Assert.Equal(156, lvw.Columns(1).Width)
        End Using
    End Sub
End Class
