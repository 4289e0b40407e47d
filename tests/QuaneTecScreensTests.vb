Imports System.IO
Imports POSBuissnes
Imports QuaneTec

' What a user reads on the screens: the places and texts that the forms take from their resources.
<Collection("WizardDatabase")>
Public Class QuaneTecScreensTests
    Private ReadOnly db As WizardDatabase

    Public Sub New(db As WizardDatabase)
        Me.db = db
        Directory.SetCurrentDirectory(db.Folder)
        File.WriteAllText("pos.txt", "1")
        PrintCrystalReport.r_CompID = 1
        PrintCrystalReport.r_BranchID = 1
        User._CompID = 1
        User._BranchID = 1
    End Sub

    ' Every control of the cards lies inside its parent, and the window inside a 1366x768 screen.
    <Fact>
    Public Sub CardsShowAllTheirControlsOnTheScreen()
        OnSta(Sub()
                  QuaneTec.My.MySettings.Default.UserId = 1
                  For Each card As Form In {New frm_Customer(False, False), New frm_User, New Frm_SMS}
                      card.Show()
                      Assert.True(card.Width <= 1366 AndAlso card.Height <= 768, card.Name & " " & card.Size.ToString)
                      AssertInside(card)
                      card.Dispose()
                  Next
              End Sub)
    End Sub

    Private Sub AssertInside(ByVal parent As Control)
        For Each c As Control In parent.Controls
            If TypeOf c Is TabPage Then
                AssertInside(c)
            ElseIf c.GetType().Name <> "ErrorWindow" Then
                Dim area = If(TypeOf parent Is TabControl, parent.DisplayRectangle, New Rectangle(Point.Empty, parent.ClientSize))
                Assert.True(area.Contains(c.Bounds), c.Name & " " & c.Bounds.ToString & " outside " & parent.Name & " " & area.ToString)
                If TypeOf c Is GroupBox OrElse TypeOf c Is Panel OrElse TypeOf c Is TabControl Then AssertInside(c)
            End If
        Next
    End Sub

    ' The first-run wizard's language list names the language that each place stands for
    ' (SelectedIndex + 1 is the interface language).
    <Fact>
    Public Sub WizardLanguageListNamesItsLanguages()
        OnSta(Sub()
                  Using wizard As New Frm_LanguageSetting
                      Assert.Equal("English", wizard.cmb_lang.Items(modGame.InterfaceEnglish - 1))
                      Assert.Equal("Arabic", wizard.cmb_lang.Items(modGame.InterfaceArabic - 1))
                      Assert.Equal("Turkish", wizard.cmb_lang.Items(modGame.InterfaceTurkish - 1))
                  End Using
              End Sub)
    End Sub

    ' Closing the first-run wizard and answering No keeps it open, and the setup flag stays as it
    ' was, so the wizard still runs at the next start.
    <Fact>
    Public Sub WizardKeptOpenOnClosingKeepsTheSetupFlag()
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
        File.WriteAllText(Path.Combine(folder, "Setup mass.txt"), "1")
        Dim open As Boolean
        Try
            OnSta(Sub()
                      Dim no As New Windows.Forms.Timer With {.Interval = 200, .Enabled = True}
                      AddHandler no.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList().ForEach(Sub(f) f.DialogResult = DialogResult.No)
                      Using wizard As New Frm_LanguageSetting
                          wizard.Show()
                          Directory.SetCurrentDirectory(folder)
                          wizard.Close()
                          open = wizard.Visible
                          Directory.SetCurrentDirectory(db.Folder)
                      End Using
                      no.Dispose()
                  End Sub)
            Assert.True(open)
            Assert.Equal("1", File.ReadAllText(Path.Combine(folder, "Setup mass.txt")))
        Finally
            Directory.SetCurrentDirectory(db.Folder)
        End Try
    End Sub

    ' A time typed wrong on the cash enquiry is told in the sentence that the screen hands to the
    ' message.
    <Fact>
    Public Sub CashEnquiryTellsAnIncorrectTime()
        Dim shown As String = Nothing
        OnSta(Sub()
                  Using enquiry As New frmReceiptCash
                      enquiry.mtbStartTime.Text = "99:99"
                      WhenOpen(Of frm_Msg)(Sub(m)
                                               shown = m.lbl_Msg.Text
                                               m.Close()
                                           End Sub)
                      CallPrivate(enquiry, "mtbStartTime_TypeValidationCompleted", enquiry.mtbStartTime, New TypeValidationEventArgs(GetType(Date), False, Nothing, "99:99"))
                  End Using
              End Sub)
        Assert.Equal("Incorrect Time", shown)
    End Sub

    ' A message saved with its send time left empty is saved for midnight, as the time box reads
    ' "  :" when it is empty.
    <Fact>
    Public Sub SmsSavedWithoutASendTimeIsSaved()
        OnSta(Sub()
                  Using sms As New Frm_SMS
                      sms.Show()
                      sms.Msk_SendTime.Clear()
                      Assert.Equal("  :", sms.Msk_SendTime.Text)
                      sms.txt_KeyNo.Text = "7"
                      sms.txt_MsgText.Text = "Open late today"
                      WhenOpen(Of frm_Msg)(Sub(m) m.Close())
                      sms.btn_Save.PerformClick()
                  End Using
              End Sub)
        Assert.Equal(1, CInt(db.Scalar("SELECT COUNT(*) FROM Tbl_SMS WHERE MsgText = 'Open late today'")))
    End Sub
End Class
