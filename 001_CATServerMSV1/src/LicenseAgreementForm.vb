''' <summary>
''' Fills License_Txt with a fixed license text when the form loads and closes the form on OK_PB;
''' doubled vbCrLf breaks put each clause in its own paragraph.
''' </summary>
Public Class LicenseAgreementForm

    Private Sub LicenseAgreementForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The text is assigned on every Load, so the box shows exactly this text each time the
        ' form opens.
        License_Txt.Text = "CAT MANAGEMENT SYSTEM - LICENSE AGREEMENT" & vbCrLf & vbCrLf & _
        "This software is licensed, not sold, to the company named in the Company Details " & _
        "for use with the CAT System Key issued to it. The SMB edition may be used by one " & _
        "company on one server; the Enterprise edition adds reports and exports." & vbCrLf & vbCrLf & _
        "You may not copy, modify, rent or pass on the software, nor remove its notices." & vbCrLf & vbCrLf & _
        "The software is provided as is, without warranty of any kind. In no event shall the " & _
        "licensor be liable for any damages arising from its use."
    End Sub

    Private Sub OK_PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_PB.Click
        Me.Close()
    End Sub
End Class
