''' <summary>
''' Places a text label on Scan's scatter graph at the last recorded cursor position, using the
''' text, plot and arrow choices entered in this dialog, and then closes. The caption colour follows
''' the current colour theme.
''' </summary>
Public Class AddLabel

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call StoreTmp()

        Dim NewAnnotation As New NationalInstruments.UI.XYPointAnnotation
        ' The clone replaces the instance created above, so the label takes its settings from
        ' Scan.XyPointAnnotation1.
        NewAnnotation = Scan.XyPointAnnotation1.Clone
        NewAnnotation.Visible = True
        ' The tag is "PeakFind" plus the plot text, so plot "2" gives "PeakFind2".
        NewAnnotation.Tag = "PeakFind" & Me.TextBoxPlot.Text
        NewAnnotation.ToolTip = LatestCursorPosX & "," & LatestCursorPosY
        NewAnnotation.SetPosition(LatestCursorPosX, LatestCursorPosY)
        If Me.CheckBox1.Checked = True Then
            NewAnnotation.ArrowVisible = True
        Else
            NewAnnotation.ArrowVisible = False
        End If
        If CurrentColorTheme = "MAGI Black" Or CurrentColorTheme = "Steel Blue" Then
            NewAnnotation.CaptionForeColor = Color.DarkGray
        Else
            NewAnnotation.CaptionForeColor = Color.Black
        End If
        Dim LabelText As String
        LabelText = ""
        ' Semicolons in the caption become colons. An empty result is shown as a single space.
        LabelText = Replace(Me.TextBox1.Text, ";", ":")
        If Len(LabelText) = 0 Then
            NewAnnotation.Caption = " "
        Else
            NewAnnotation.Caption = LabelText
        End If
        Scan.ScatterGraph1.Annotations.Add(NewAnnotation)
        ' Offsets the caption from the labelled point by -18 and -34.
        NewAnnotation.CaptionAlignment = New NationalInstruments.UI.AnnotationCaptionAlignment(NationalInstruments.UI.BoundsAlignment.None, -18.0F, -34.0F)
        Call RefreshSnapShotAnnotations()

        Me.Close()

    End Sub

    Private Sub AddLabel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
