''' <summary>
''' Dialog that applies TextBox1's text to the annotation whose index is in txtAnn: indices below 3
''' set that ScatterGraph1 annotation's caption, also kept in AnnotationTextSample for 0 or
''' AnnotationTextReference for 1, and higher indices go to CustomSnapShots column 2.
''' RefreshSnapShotAnnotations and a graph refresh then run before closing.
''' </summary>
Public Class EditAnnotation

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Int(txtAnn.Text) < 3 Then
            Scan.ScatterGraph1.Annotations(Int(txtAnn.Text)).Caption = TextBox1.Text
            If Int(txtAnn.Text) = 0 Then AnnotationTextSample = TextBox1.Text
            If Int(txtAnn.Text) = 1 Then AnnotationTextReference = TextBox1.Text
        Else
            CustomSnapShots(Int(txtAnn.Text), 2) = TextBox1.Text
        End If
        RefreshSnapShotAnnotations()
        Scan.ScatterGraph1.Refresh()
        Me.Close()
    End Sub
End Class
