' Keeps the mail sender list in step with whoever logs in. AttahMailToReports hooks the login
' event; on each login the list of default senders is emptied and refilled from the logged-in
' manager's "data"/"mail" XML element, but only when that element has a non-empty address. Calling
' AttahMailToReports more than once attaches another handler each time.
Imports DevExpress
Imports soldaro
Imports soldaro.services
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils.Drawing
Imports DevExpress.Utils.Paint
Imports DevExpress.XtraTab.ViewInfo
Imports DevExpress.XtraTab
Imports DevExpress.Utils
Imports taa.ui

Module MailHelper
  Public Sub AttahMailToReports()
    AddHandler GlobalAutentification.UserIn, Sub(ByVal s As Session)
                                               ' Cleared first, so a manager without a mail address
                                               ' leaves no sender from an earlier login.
                                               soldaro.services.MailSettings.DefaultSenders.Clear()
                                               ' AndAlso short-circuits, so the "address" child is
                                               ' only read when "mail" exists.
                                               If ManagersService.CurrentManager.Ex("data")("mail") IsNot Nothing AndAlso
                                                 ManagersService.CurrentManager.Ex("data")("mail")("address") IsNot Nothing AndAlso
                                                 ManagersService.CurrentManager.Ex("data")("mail")("address").InnerText <> "" Then
                                                 Dim m As New soldaro.services.MailSettings(ManagersService.CurrentManager.Ex("data")("mail"))
                                                 soldaro.services.MailSettings.DefaultSenders.Add(m)
                                               End If
                                             End Sub
  End Sub

End Module
