' Dialog form whose two bottom buttons each do nothing but close it, and whose Load handler does
' no work.
Namespace Forms
Friend Class AutoDiscover

    Private Sub AutoDiscover_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub graBottom_Button2Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles graBottom.Button2Clicked
        Me.Close()
    End Sub

    ''' <summary>
    ''' Button1 does the same as Button2, so the two buttons differ only in how they are labelled or
    ''' placed.
    ''' </summary>
    Private Sub graBottom_Button1Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles graBottom.Button1Clicked
        Me.Close()
    End Sub
End Class
End Namespace
