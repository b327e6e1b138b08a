''' <summary>
''' Shrinks layout for primary screens shorter than the 768-pixel design height, using the ratio of
''' screen height to 768. Each method computes that ratio itself and leaves everything unchanged
''' when it is 1 or more, so nothing is ever enlarged.
''' </summary>
Public Class AdjustForm

    Public Const DESIGN_RESOLUTION_HEIGHT As Integer = 768

    Public Shared Function AdjustSizeByScreenResolution(ByVal sSize As Size) As Size
        Dim scr As Screen = Screen.PrimaryScreen
        Dim ratio As Double

        ' With a 600-pixel-high screen the ratio is 0.78125, so 800x600 becomes 625x469.
        ratio = scr.Bounds.Height / DESIGN_RESOLUTION_HEIGHT

        If (ratio >= 1) Then
            Return sSize
        End If

        ' Products are rounded when passed as Integer.
        Return New Size(sSize.Width * ratio, sSize.Height * ratio)
    End Function

    Public Shared Sub AdjustControlByScreenResolution(ByVal containCtrl As Control)
        Dim scr As Screen = Screen.PrimaryScreen
        Dim ratio As Double
        Dim maxFontSize As Integer

        ' Fonts at or below 9 points (screens narrower than 800) or 10 points keep their size.
        If (scr.Bounds.Width < 800) Then
            maxFontSize = 9
        Else
            maxFontSize = 10
        End If

        ratio = scr.Bounds.Height / DESIGN_RESOLUTION_HEIGHT

        If (ratio >= 1) Then
            Exit Sub
        End If

        Dim ctrl As Control

        ' Only direct children are scaled; nested controls are not visited.
        For Each ctrl In containCtrl.Controls
            ctrl.Left = ctrl.Left * ratio
            ctrl.Top = ctrl.Top * ratio

            If (ctrl.Font.Size > maxFontSize) Then
                ctrl.Font = New Font(ctrl.Font.FontFamily, ctrl.Font.Size * ratio, ctrl.Font.Style, ctrl.Font.Unit, ctrl.Font.GdiCharSet)
            End If

            ctrl.Width = ctrl.Width * ratio
            ctrl.Height = ctrl.Height * ratio
        Next
    End Sub
    Public Shared Sub AdjustColumnInListviewByScreenResolution(ByVal lvw As ListView)
        Dim scr As Screen = Screen.PrimaryScreen
        Dim ratio As Double
        Dim column As ColumnHeader

        ratio = scr.Bounds.Height / DESIGN_RESOLUTION_HEIGHT

        If (ratio >= 1) Then
            Exit Sub
        End If

        ' Column widths shrink by the same ratio as the controls.
        For Each column In lvw.Columns
            column.Width = column.Width * ratio
        Next
    End Sub
End Class
