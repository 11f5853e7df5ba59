''' <summary>
''' How to set up EPoS hardware, opened from Help > EPoS help and from the EPoS tab of the main
''' system settings (button "EPoS Guide").
''' </summary>
Public Class FrmEPoSGuide

    ''' <summary>
    ''' Runs each time the form loads, so the guide text always comes from the string below and not
    ''' from the designer.
    ''' </summary>
    Private Sub FrmEPoSGuide_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A doubled vbCrLf leaves a blank line between paragraphs, while the numbered steps are
        ' split by single breaks so they stay together as one block.
        TxtGuide.Text = "Setting up EPoS hardware" & vbCrLf & vbCrLf & _
            "EPoS settings belong to this machine only. Every computer that has a receipt printer, pole display or cash drawer attached sets them up on its own." & vbCrLf & vbCrLf & _
            "Your EPoS hardware must be ESC/POS compatible." & vbCrLf & vbCrLf & _
            "  1. Click on the 'File' menu, go to 'Setup SeldeBex' and click on 'Main system settings'." & vbCrLf & _
            "  2. Open the 'EPoS Settings' tab." & vbCrLf & _
            "  3. Tick 'Use EPoS Hardware (This machine only)'." & vbCrLf & _
            "  4. Select the 'EPoS COM Port' your hardware is connected to (COM1 to COM30). SeldeBex talks to it at 9600 baud, 8 data bits, no parity, 1 stop bit and no handshake; set your hardware to match." & vbCrLf & _
            "  5. Tick 'Pole display.' if a customer pole display is connected. It shows each item and its price as it is added to an invoice." & vbCrLf & _
            "  6. Tick 'Cash drawer.' if a cash drawer is connected. An 'Open Cash Drawer' button then appears on the invoice 'Payments' tab." & vbCrLf & vbCrLf & _
            "Complete one serial/com port solution: your EPoS hardware works through the one port chosen above." & vbCrLf & vbCrLf & _
            "The EPoS settings are read when you log in, so log in again (File > Switch user) after changing them." & vbCrLf & vbCrLf & _
            "To stop using EPoS hardware on this machine, untick 'Use EPoS Hardware'."
        ' Places the caret at the start of the text, so the box opens at the first line of the
        ' guide.
        TxtGuide.SelectionStart = 0
    End Sub

    ''' <summary>
    ''' The only button on the form; it closes the guide and leaves the EPoS settings unchanged.
    ''' </summary>
    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Close()
    End Sub

End Class
