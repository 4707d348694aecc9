Partial Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The Handles clause ties this method to cobSelTransport; the method name plays no part in
    ''' that. With an empty body, a transport selection change does nothing here.
    ''' </summary>
    Private Sub cobSelTransport_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cobSelTransport.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' This Handles clause needs Main_BRANOVIK_TabPage to stay a WithEvents field of this class.
    ''' Dropping the keyword or the field stops this handler from compiling.
    ''' </summary>
    Private Sub Main_BRANOVIK_TabPage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Main_BRANOVIK_TabPage.Click

    End Sub

End Class
