' Handlers on the RMA form that stamp the details box, clear the serial number field, and open a
' contacts window. The two contact buttons each open a new FrmContacts as an MDI child of FrmMain,
' passing this form in as RMAForm. Each hides the tabs not needed, then sets the filter to
' customers or suppliers.
Option Explicit On

Imports SeldeBex.modGlobal

Partial Public Class FrmRMA
    Inherits System.Windows.Forms.Form

    Private Sub BtnNewNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDTStamp.Click
        'Record user and date in details box
        If RTBDetails.Text = Nothing Then
            RTBDetails.Text &= "User: " & Settings.Username _
                 & vbNewLine & Date.Now & vbNewLine & vbNewLine
        Else
            RTBDetails.Text &= vbNewLine & vbNewLine & "User: " & Settings.Username _
                 & vbNewLine & Date.Now & vbNewLine & vbNewLine
        End If
    End Sub

    Private Sub TxtSerialNo_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TxtSerialNo.MouseClick
        ' Any mouse click clears the serial number, including a click meant only to place the
        ' cursor.
        TxtSerialNo.Text = Nothing
    End Sub

    Private Sub BtnCustContacts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCustContacts.Click
        ' FromForm is set before the new window is created.
        FrmContacts.FromForm = "RMACustomer"
        Dim FrmOB As New FrmContacts 'create new instance of form
        FrmOB.MdiParent = FrmMain
        FrmOB.RMAForm = Me
        FrmOB.TcContacts.TabPages.Remove(FrmOB.TpcSuppliers)
        'Remove Other Contacts
        FrmOB.TcContacts.TabPages.Remove(FrmOB.TpcOtherContacts)
        ' With two tabs removed, index 1 is the second remaining tab, renamed "Contact List"
        ' below.
        FrmOB.TcContacts.SelectedIndex = 1
        FrmOB.Show()
        'Display FrmContacts.vb
        FrmOB.CmbBoxContFilter.SelectedIndex = 1
        FrmOB.CmbBoxContFilter.Text = "Customers"
        FrmOB.TcContacts.TabPages.Item(1).Text = "Contact List"
        FrmMain.Current_ActiveMdiChild()
    End Sub

    Private Sub BtnSuppContacts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSuppContacts.Click
        FrmContacts.FromForm = "RMASupplier"
        Dim FrmOB As New FrmContacts 'create new instance of form
        FrmOB.MdiParent = FrmMain
        FrmOB.RMAForm = Me
        FrmOB.TcContacts.TabPages.Remove(FrmOB.TpcCustomers)
        'Remove Other Contacts
        FrmOB.TcContacts.TabPages.Remove(FrmOB.TpcOtherContacts)
        ' Same tab layout as the customer button, with the customers tab removed instead.
        FrmOB.TcContacts.SelectedIndex = 1
        FrmOB.Show()
        'Display FrmContacts.vb
        FrmOB.CmbBoxContFilter.SelectedIndex = 2
        FrmOB.CmbBoxContFilter.Text = "Suppliers/Vendors"
        FrmOB.TcContacts.TabPages.Item(1).Text = "Contact List"
        FrmMain.Current_ActiveMdiChild()
    End Sub

End Class
