' Windows form part that sets its title bar caption when the form loads.
Partial Friend Class PortRangeFrm
    Inherits System.Windows.Forms.Form

    Private Sub PortRangeFrm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Load runs before the form is first shown, so this replaces any caption set earlier.
        Me.Text = " Port Range "
    End Sub
End Class
