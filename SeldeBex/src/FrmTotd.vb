''' <summary>
''' Shows a dialog of numbered tips. Each tip is one string of the form number, title and body,
''' separated by backslashes and gathered into the Tips array. The Next and Back buttons and the
''' scroll bar all move one shared counter, TipNo. Each of them then looks up the tip whose number
''' matches that counter and shows its title in LblTotd and its body in RTBTotd. The check box saves
''' a "Totd = True" or "Totd = False" line through the settings helpers, and Load reads that line
''' back to set the box.
''' </summary>
Public Class FrmTotd

    ''' <summary>
    ''' Each tip string has three fields split on "\": the two-digit number, the title, and the
    ''' body. Only field 2 is shown as the body, so a backslash inside the body would cut the text
    ''' off at that point. A tip needs the "NN\Title\" prefix and a number that is unique within
    ''' Tips, or the lookup loops cannot find it. These fields are declared without a type, so they
    ''' hold Object values.
    ''' </summary>
    Dim Tip01 = "01\Change an items quantity or unit price:\When changing an items quantity or unit price in a Quote, Invoice or Purchase Order, you must press the Return/Enter key to update all the totals." & vbCrLf & vbCrLf & "Example 1. Changing the quantity from 1 to 3:" & vbCrLf & "Type the number 3 in the quantity column followed by the Return/Enter key." & vbCrLf & vbCrLf & "OR" & vbCrLf & vbCrLf & "Example 2. Changing the unit price from 10 to 15:" & vbCrLf & "Type the number 15 in the unit column followed by the Return/Enter key." & vbCrLf & vbCrLf & "When you press the Return/Enter key, SeldeBex will recalculate and update all the page totals."
    Dim Tip02 = "02\Network enabled:\SeldeBex is fully network enabled for up to 255 concurrent users/computers at the same time." & vbCrLf & vbCrLf & "Try it out on your network to see how SeldeBex can benefit your whole business"
    Dim Tip03 = "03\Inserting your own logo:\If you have got your own business logo, you can insert it into SeldeBex by following these simple steps:" & vbCrLf & vbCrLf & "  1. Click on the 'File' menu." & vbCrLf & "  2. Go to 'Setup SeldeBex'." & vbCrLf & "  3. Click on 'Main system settings'." & vbCrLf & "  4. Click on the 'Logo' tab and insert your logo." & vbCrLf & vbCrLf & "Your logo will now appear on all of your documents."
    Dim Tip04 = "04\Deleting an item from a document:\If you have saved a quote, invoice or purchase order and you want to delete a line/item from a document, just do the following.you can insert it into SeldeBex by following these simple steps:" & vbCrLf & vbCrLf & "  1. Go in to the quote, invoice or purchase order." & vbCrLf & "  2. Highlight the item by clicking on the white border." & vbCrLf & "  3. Press the 'Delete' button on your keyboard." & vbCrLf & "  4. Click the save document button to re-save the amended document." & vbCrLf & vbCrLf & "Deleting an item will automatically recalculate the document totals."
    Dim Tip05 = "05\Adding users:\You can add new users into SeldeBex by following these simple steps:" & vbCrLf & vbCrLf & "  1. Click on the 'File' menu." & vbCrLf & "  2. Go to 'Setup SeldeBex'." & vbCrLf & "  3. Click on 'Administer users'." & vbCrLf & vbCrLf & "You can put restrictions on each user limiting what they can do in the system."
    Dim Tip06 = "06\Emailing Quotes or Invoices:\Email Quotes or Invoices directly to your customer as an attached PDF file." & vbCrLf & vbCrLf & "By clicking on the email button next to your customers email address in a Quote or Invoice, you can email your customer copies of their Quotes or Invoices." & vbCrLf & vbCrLf & "PLEASE NOTE:" & vbCrLf & "You will need to fill in your ISPs 'SMTP Server' address in the 'Main system settings'."
    Dim Tip07 = "07\Payments on Invoices or Purchase Orders:\Use the 'Payments' tab in Invoices or Purchase Orders whenever you received a payment from your customer, or make a payment to your supplier/vendor."
    Dim Tip08 = "08\Messaging other SeldeBex users:\If you are running multiple copies of SeldeBex on a network, try messaging a colleague." & vbCrLf & vbCrLf & "Just click on the 'Tools' menu, then click on 'Send a message'."
    Dim Tip09 = "09\Export contacts address information:\You can export your contacts address information into a single file. Exporting this information means you can then import the information into any labeling software that you want to use." & vbCrLf & vbCrLf & "You can also use the exported file with Microsoft Word for mail shots and labels."
    Dim Tip10 = "10\Changing your password:\When you are logged into SeldeBex, you can change your password whenever you want to." & vbCrLf & vbCrLf & "Click on the 'File' menu, then click on 'Change your password'." & vbCrLf & vbCrLf & "PLEASE CHOSE A PASSWORD THAT YOU WILL REMEMBER."
    Dim Tip11 = "11\Drop down menu filters:\There are a number of built in drop down menu filter for you to use." & vbCrLf & vbCrLf & "These filters can be found on most of the screens in SeldeBex." & vbCrLf & vbCrLf & "You can use these filter to help you utilise stored information about Quotes, Invoices, Contacts, Payments, Stock/Inventory, Sales, Purchases, Accounts, Bookkeeping etc." & vbCrLf & vbCrLf & "Try out the filters for yourself and learn how to use the information given to you. You can view the filtered information and use it to help you run your business more smoothly and efficiently."
    Dim Tip12 = "12\Give an Invoice discount:\Some times you might want to give a customer a discount on their Invoice total." & vbCrLf & vbCrLf & "This can be done by pressing the little button marked 'D' at the bottom of the Invoice details screen." & vbCrLf & vbCrLf & "Once pressed you will notice that a new box will appear above the Invoice totals (bottom right hand side of the screen). Just change the 'Discount' figure from 0% to the new figure once you have selected all the items for the invoice."
    Dim Tip13 = "13\Show or Hide Quote or Invoice profit:\You can view the amount of profit you are making by pressing the little button marked 'P' at the bottom of the Quote or Invoice details screen." & vbCrLf & vbCrLf & "Once pressed you can see all the cost prices for each item and a quick breakdown of the calculations for the entire Quote or Invoice."
    Dim Tip14 = "14\Quote template:\Do you regularly create quotes for the same selection of items? For example a computer base unit, an alarm system, or parts for a kit that you sell etc." & vbCrLf & vbCrLf & "By using a Quote template you will not have to worry about remembering what parts go into building the system or kit you are selling. Just create and save the quote with the part needed and then click on the 'Templates' tab. Type in a template name and then press the 'Save Template' button." & vbCrLf & vbCrLf & "To recall a template, just press the 'New Quote' button, click on the 'Templates' tab, and then double click on a template you want to use."
    Dim Tip15 = "15\Multiple businesses:\Do you run more than one business?" & vbCrLf & vbCrLf & "With SeldeBex you are not restricted to creating and using only one database. You can create as many business databases as you like. You can then use each business database as and when you want to at no extra cost to you."
    Dim Tip16 = "16\Automatic Item control (stock control):\Use the item controlled tick box (check box) on the item description screen for SeldeBex to automatically add and subtract your items from Stock/Inventory."
    Dim Tip17 = "17\Header layouts:\You can re-organise the header layouts for Quotes, Invoices or Purchase Orders." & vbCrLf & vbCrLf & "This allows you to organise how your form headers look when they are printed onto a blank sheet of paper."
    Dim Tip18 = "18\Bookkeeping:\Bookkeeping is an essential part of any business. Without bookkeeping you will never know how your business is really doing." & vbCrLf & vbCrLf & "SeldeBex comes with a simple but effective bookkeeping facility that can help you keep on top of your accounts." & vbCrLf & vbCrLf & "With built in reports, you can filter out all your payments (in and out), bills (gas, electricity, insurance, motor vehicles, telephones etc. This can be done via the calendars 'From and To dates' or categories like (bank charges, stationary, advertising etc)." & vbCrLf & vbCrLf & "You can create as many categories and payment types as you like and filter them by date."
    Dim Tip19 = "19\RMA:\Do your customers return faulty goods to you? If the answer is yes, then you should be using the Return Merchandise Authorisation (RMA) screen. You can track any item if it has a serial number." & vbCrLf & vbCrLf & "If you log the items serial numbers when you receive them on Purchase Orders and when you sell them on Invoices, that is when the RMA screen becomes invaluable. Tracking when and where you bought and sold an item becomes easy with the RMA screen." & vbCrLf & vbCrLf & "PLEASE NOTE:" & vbCrLf & "You do not need a serial number to track item, many items do not have serial numbers." & vbCrLf & vbCrLf & "If an item does have a serial number, tracking it can make your job a lot easier."
    Dim Tip20 = "20\Mail shot your customers:\You can mailshot your customers from within SeldeBex by either post or email." & vbCrLf & vbCrLf & "SeldeBex can keep you in contact with your customers so you can give them general information or promotional materials." & vbCrLf & vbCrLf & "If you do not want to mail shot a certain customer, you must untick (uncheck) the 'Mail shot this customer' tick box (check box) on the customer detail screen."
    Dim Tip21 = "21\None paying customers:\If you have any customers that have not paid their invoices over a long period of time, you can put those customers 'On-Stop' via their contact details screen." & vbCrLf & vbCrLf & "Putting a customer 'On-Stop' will visually display their information in red when you try to create a new Quote or Invoice for that customer. The customer contact details will also be displayed in red as a customer warning feature."
    Dim Tip22 = "22\Online help screen:\There is an online help screen built into SeldeBex." & vbCrLf & vbCrLf & "If you find yourself stuck using SeldeBex and you need help using the software, try using the online help screen. Just click on the 'Help' menu then click on 'Online help'." & vbCrLf & vbCrLf & "There are explainations about what each screen does and what the buttons are used for. There are also a number of online videos that you can watch over and over again to help use learn how to use the software." & vbCrLf & vbCrLf & "If you can not find what you are looking for then please contact us and we will Indevour to help you with your enquiry." & vbCrLf & vbCrLf & "The online help and video screens are updated on a regular basis."
    Dim Tip23 = "23\Customer statement:\You can view and print any customer statement at a press of a button." & vbCrLf & vbCrLf & "Just go into your contact list, double click on a customer to view their contact details, then click on the 'Accounts' tab." & vbCrLf & vbCrLf & "If you only want to view the customers unpaid invoices, just click on the 'Unpaid Invoices' tab."
    Dim Tip24 = "24\Popup customer 'Short Notes':\This feature can be found on the customer detail screen." & vbCrLf & vbCrLf & "Use the tick box (check box) called Popup customer 'Short Notes' to decide whether or not you want certain customers internal notes to popup every time you create a new Quote or Invoice."
    Dim Tip25 = "25\Postcode Lookup (UK Only):\Are you a slow typist or not good at spelling addresses? Do you have a lot of new customers on a daily basis? If you are then this is for you." & vbCrLf & vbCrLf & "You can use this feature to fill in your customers full postal address for you, all you need to know is their UK postcode." & vbCrLf & vbCrLf & "Once you have entered your customers UK postcode, SeldeBex will connect to the Royal Mail online database and retrieve your customers full postal address for you. If your customer is a registered business, the lookup facility might even fill in their business name."
    Dim Tip26 = "26\Invoice text:\You can add upto 6 lines of text or 255 characters to the bottom left hand side of your invoices." & vbCrLf & vbCrLf & "This text can be anything you want from a short terms and condition, to a business opening times."
    Dim Tip27 = "27\Customer Price list:\Did you know that you can print a customer price list of all your items by pressing the 'Print Filtered List' button on the main item list screen and selecting 'Customer Price list'."
    Dim Tip28 = "28\Current stock value:\You can view your current stock value by pressing the 'Print Filtered List' button on the main item list screen and selecting 'Your current stock value'."
    Dim Tip29 = "29\Sales chart:\To view the Monthly/Yearly sales chart. Click on the 'Money' button on the top of the screen and chose 'Sales and Purchases'. Now click on the 'Chart' tab and click on the button marked 'Press this button'." & vbCrLf & vbCrLf & "A bar chart will appear displaying your current years total sales and a month by month sales total bar." & vbCrLf & vbCrLf & "You can also print the sales chart if you wish to do so."
    Dim Tip30 = "30\Automatically dialling contacts:\If you have a modem in your computer base unit or laptop computer, you can use SeldeBex to automatically dial your contacts telephone (land line), mobile (cellular) or fax numbers." & vbCrLf & vbCrLf & "All you need is a telephone line splitter and a telephone." & vbCrLf & vbCrLf & "PLEASE NOTE:" & vbCrLf & "You will need to set your modem port number in Simply Invoices 'Main system settings' screen."
    Dim Tip31 = "31\TAX exempt Quotes or Invoices:\You can create a new Quote or Invoice without adding any TAX to the items." & vbCrLf & vbCrLf & "When you create a new customer in the customer contact screen, all you have to do is tick (check) the 'This customer is TAX exempt' box on the right hand side of the contacts details screen." & vbCrLf & vbCrLf & "When you create a new Quote or Invoice for this customer, TAX will no longer be added to the customers Quote or Invoice totals."
    Dim Tip32 = "32\View all sales and purchases totals:\You can view all your invoice sales and purchase order purchases totals by date on one screen." & vbCrLf & vbCrLf & "This can be done by clicking on the 'Money' button at the top of the screen then clicking on 'Sales and Purchases'." & vbCrLf & vbCrLf & "Select your 'From' and 'To' canendar dates and click on the 'Search Period' button." & vbCrLf & vbCrLf & "Once SeldeBex has collected all the information that you requested, all you have to do is click on the tab marked 'Summary'."
    Dim Tip33 = "33\Other contacts:\If you have contacts that are not customers or item suppliers / vendors, you can use the 'Other Contact' tab on the contacts screen to insert their contact details." & vbCrLf & vbCrLf & "This could be for your bank manager, electricity or gas supplier, estate agent, members of staff or any other type of contacts that do not supply you with goods, services or items to re-sell on to your customers."
    Dim Tip34 = "34\USB software key (Recommended):\You can now purchase a USB software key for using with SeldeBex." & vbCrLf & vbCrLf & "With the USB software key, you can run SeldeBex on as many computers or laptops as you wish. When you insert the USB key, SeldeBex will run with no software unlock codes required." & vbCrLf & vbCrLf & "The USB software key ads even more security to SeldeBex, no more prying eyes or unauthorised logins. Securing your information and data is a must for any business small, medium or large." & vbCrLf & vbCrLf & "The USB software key is also needed if you want to use the built in Postcode Lookup facility."
    Dim Tip35 = "35\Linked items:\This allows you to link upto 4 separate Stock/Inventory items to any 1 item." & vbCrLf & vbCrLf & "This can be very useful if you want to promote other items when creating Quotes or Invoices. For example, you could select a mouse and the linked items could be a mouse mat or a matching keyboard." & vbCrLf & vbCrLf & "Linked items could also be used for two or more items that are the same but come from different manufacturers or have different serial numbers. For example car brake pads from one manufacturer can fit other manufacturers cars." & vbCrLf & vbCrLf & "The perfect example is a Ford Probe V6 and a Mazda 626 V6. Engines and parts, brake disks and pads, wishbones, suspention etc are all the same, but Ford and Mazda are different manufacturers" & vbCrLf & vbCrLf & "SeldeBex will automatically change the item line colour if the item that you have selected has any linked items associated with it."
    Dim Tip36 = "36\Out of stock warning in Quotes or Invoices:\If when you are creating a Quote or Invoice one or more of the selected items lines appear in red, that means the item is out of stock." & vbCrLf & vbCrLf & "You can stop the system from displaying out of stock items by clicking on the basic setting tab in the main system settings. Thare is an option near the bottom of the screen that allows you to only display items that are in stock."
    Dim Tip37 = "37\Item Information Button:\At the end of each item description line in Quotes, Invoices and Purchase Orders, you will notice a small button with '~' marked on it." & vbCrLf & vbCrLf & "Just click on this button to view the selected items information in more detail."
    ''' <summary>
    ''' Class-level loop variable shared by all three lookup loops. Each For Each reuses this field
    ''' rather than declaring its own local, so after a lookup it still holds the last tip examined.
    ''' </summary>
    Dim Tip As String
    ''' <summary>
    ''' Number of the tip currently shown, kept in step with HSBarTips.Value by every navigation
    ''' handler. It starts at 0, so the first Next click moves to tip 1. Back is disabled once the
    ''' counter reaches 1, and Next is disabled once it equals Tips.Length, which keeps it within 1
    ''' to 37 while the buttons are used.
    ''' </summary>
    Dim TipNo As Integer = 0
    ''' <summary>
    ''' Field initializers run in the order they are declared. Tips must therefore stay below Tip01
    ''' to Tip37, or it would capture them before they are assigned and hold Nothing entries. A new
    ''' tip needs both a new field above this line and an entry in this list. The order of the array
    ''' does not matter for display, because lookup matches on the number field.
    ''' </summary>
    Dim Tips() As String = {Tip01, Tip02, Tip03, Tip04, Tip05, Tip06, Tip07, Tip08, Tip09, Tip10, Tip11, Tip12, Tip13, Tip14, Tip15, Tip16, Tip17, Tip18, Tip19, Tip20, Tip21, Tip22, Tip23, Tip24, Tip25, Tip26, Tip27, Tip28, Tip29, Tip30, Tip31, Tip32, Tip33, Tip34, Tip35, Tip36, Tip37}

    ''' <summary>
    ''' Restores the check box from saved settings and sizes the scroll bar to the tip count, before
    ''' the user can navigate.
    ''' </summary>
    Private Sub FrmTotd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A missing setting counts as "show tips". Comparing a String to Nothing with = in VB also
        ' matches an empty string, so both a null and an empty result turn the box on. Because Or
        ' does not short-circuit, ReadSettingsLine is called twice here. If setting Checked
        ' changes the box's state, ChkBoxShowTips_CheckedChanged fires and writes the same value
        ' back to settings.
        If ReadSettingsLine("Totd = ") = "True" Or ReadSettingsLine("Totd = ") = Nothing Then
            ChkBoxShowTips.Checked = True
        Else
            ChkBoxShowTips.Checked = False
        End If
        ' With 37 tips the Maximum becomes 37, so the buttons can assign any value from 1 to 37 to
        ' HSBarTips.Value. Assigning a value outside Minimum to Maximum throws, so this count must
        ' match the highest tip number.
        HSBarTips.Maximum = Tips.Length
    End Sub

    ''' <summary>
    ''' Advances one tip, updates the scroll bar and button states, then finds and displays the
    ''' matching tip.
    ''' </summary>
    Private Sub BtnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNext.Click
        TipNo = TipNo + 1
        ' This assignment must stay within the scroll bar's range. Next is disabled at the last
        ' tip, so TipNo cannot pass Tips.Length through this button.
        HSBarTips.Value = TipNo
        ' Back is enabled only from tip 2 upward. At tip 1 there is nothing earlier to show, and
        ' Back is already disabled at that point.
        If TipNo > 1 Then BtnBack.Enabled = True
        ' Example: at tip 36, one click sets TipNo to 37, which equals Tips.Length, so Next is
        ' disabled.
        If TipNo = Tips.Length Then BtnNext.Enabled = False
        ' Linear search by tip number rather than by array index, so the display does not depend
        ' on the order of Tips.
        For Each Tip In Tips
            ' TipNo is an Integer and the split field is a String such as "07". VB converts the
            ' string to a number for the comparison, so "07" matches 7. A non-numeric first field
            ' would throw here. Each Split call re-splits the same string.
            If TipNo = Split(Tip, "\")(0) Then
                LblTotd.Text = Split(Tip, "\")(1)
                RTBTotd.Text = Split(Tip, "\")(2)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Mirrors BtnNext_Click one tip backwards, then finds and displays the matching tip.
    ''' </summary>
    Private Sub BtnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBack.Click
        TipNo = TipNo - 1
        HSBarTips.Value = TipNo
        ' Example: at tip 2, one click sets TipNo to 1 and disables Back. The counter then cannot
        ' reach 0 through this button, and 0 matches no tip.
        If TipNo = 1 Then BtnBack.Enabled = False
        ' Any step back from the last tip leaves TipNo below Tips.Length, so Next is enabled
        ' again. Example: 37 goes to 36 and Next returns.
        If TipNo < Tips.Length Then BtnNext.Enabled = True
        For Each Tip In Tips
            If TipNo = Split(Tip, "\")(0) Then
                LblTotd.Text = Split(Tip, "\")(1)
                RTBTotd.Text = Split(Tip, "\")(2)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Lets the user jump directly to a tip. TipNo is taken from the scroll bar, so a later Next or
    ''' Back click continues from the new position.
    ''' </summary>
    Private Sub HSBarTips_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HSBarTips.Scroll
        TipNo = HSBarTips.Value
        ' The four checks set both buttons from the value alone, so any jump leaves them
        ' consistent. Example: a jump to 1 disables Back and enables Next, and a jump to 37
        ' enables Back and disables Next.
        If HSBarTips.Value > 1 Then BtnBack.Enabled = True
        If HSBarTips.Value = Tips.Length Then BtnNext.Enabled = False
        If HSBarTips.Value = 1 Then BtnBack.Enabled = False
        If HSBarTips.Value < Tips.Length Then BtnNext.Enabled = True
        ' If the scroll value matches no tip number, the loop ends without a match and the
        ' previously shown title and body stay on screen.
        For Each Tip In Tips
            If HSBarTips.Value = Split(Tip, "\")(0) Then
                LblTotd.Text = Split(Tip, "\")(1)
                RTBTotd.Text = Split(Tip, "\")(2)
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Saves the show-tips choice each time the box changes, including when Load sets it.
    ''' </summary>
    Private Sub ChkBoxShowTips_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBoxShowTips.CheckedChanged
        If ChkBoxShowTips.Checked = True Then
            ' Any existing "Totd = " line is removed before the new one is written. This keeps a
            ' single entry, so the next Load reads either exactly "True" or exactly "False". Load
            ' treats any value other than "True", or a missing or empty value, according to the
            ' check in FrmTotd_Load.
            DeleteSettingsLine("Totd = ")
            InsertSettingsLine("Totd = True")
        Else
            ' Same delete-then-insert order as the checked branch, so switching the box back and
            ' forth does not pile up duplicate lines.
            DeleteSettingsLine("Totd = ")
            InsertSettingsLine("Totd = False")
        End If

    End Sub

    ''' <summary>
    ''' Closes the form. The show-tips choice needs no save here, because the check box handler
    ''' already wrote it when the box changed.
    ''' </summary>
    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Close()
    End Sub

End Class
