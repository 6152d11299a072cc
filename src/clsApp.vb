Imports System.Net.Mail
Partial Public Class clsApp
    ''' <summary>
    ''' Each nested class returns a date range through two ByRef parameters rather than a return
    ''' value, so a caller passes its own From and To variables and reads them after the call.
    ''' Current, Previous and [Next] keep no state and work from Date.Today on every call;
    ''' FinancialYear alone loads a start day and month from the settings when it is constructed.
    ''' </summary>
    Public Class DatePeriod
        ''' <summary>
        ''' Ranges for the week, month and year that hold today, and for today alone, all recomputed
        ''' from Date.Today on each call.
        ''' </summary>
        Public Class Current
            Public Shared Sub Week(ByRef FromDate As Date, ByRef ToDate As Date)
                Try
                    Dim ll_days As Long

                    ' Weekday with FirstDayOfWeek.Sunday gives 1 for Sunday up to 7 for Saturday,
                    ' so subtracting 1 gives the number of days back to Sunday. On a Wednesday
                    ' that is 4 - 1 = 3: FromDate is today minus 3 days, the Sunday, and ToDate
                    ' six days later, the Saturday. On a Sunday the count is 0 and the week starts
                    ' today.
                    ll_days = Weekday(Date.Today, FirstDayOfWeek.Sunday)
                    ll_days = ll_days - 1
                    FromDate = Date.Today.AddDays(-ll_days)
                    ToDate = FromDate.AddDays(6)
                Catch ex As Exception
                    ' A failure is only shown to the user; FromDate and ToDate keep whatever they
                    ' held when the exception occurred, so the caller gets no other signal. Every
                    ' date method in this class follows the same pattern.
                    MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
                End Try
            End Sub

            Public Shared Sub Year(ByRef FromDate As Date, ByRef ToDate As Date)
                Try
                    Dim ll_Year As Long

                    ll_Year = Date.Today.Year
                    ' Joining the year number with "/01/01" builds a string that Visual Basic
                    ' converts to Date on assignment, read through the current culture; for a year
                    ' Y the range is Y/01/01 to Y/12/31. Both ends are at midnight, so ToDate
                    ' itself stands for the start of the last day.
                    FromDate = ll_Year & "/01/01"
                    ToDate = ll_Year & "/12/31"
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
                End Try
            End Sub

            Public Shared Sub Month(ByRef FromDate As Date, ByRef ToDate As Date)
                Try
                    Dim ll_Month As Long, ll_Day As Long, ll_Year As Long, ls_TargetDate As Object

                    ll_Month = Date.Today.Month
                    ll_Year = Date.Today.Year
                    ' The month is not zero-padded, so February gives "Y/2/01"; the result relies
                    ' on the implicit string-to-Date conversion reading the text as year, month,
                    ' day.
                    ls_TargetDate = ll_Year & "/" & ll_Month & "/" & "01"
                    FromDate = ls_TargetDate

                    ' DaysInMonth accounts for leap years: February gives 29 in a leap year and 28
                    ' otherwise, so ToDate always lands on the real last day of the month.
                    ll_Day = DateTime.DaysInMonth(ll_Year, ll_Month)
                    ls_TargetDate = ll_Year & "/" & ll_Month & "/" & ll_Day
                    ToDate = ls_TargetDate
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
                End Try
            End Sub

            Public Shared Sub Today(ByRef FromDate As Date, ByRef ToDate As Date)
                Try
                    ' Both ends are today at midnight, giving a one-day range.
                    FromDate = Date.Today
                    ToDate = Date.Today
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
                End Try
            End Sub

        End Class

        ''' <summary>
        ''' Ranges for the week, month and year just before the ones holding today.
        ''' </summary>
        Public Class Previous
            Public Shared Sub Week(ByRef FromDate As Date, ByRef ToDate As Date)
                Try
                    Dim ll_days As Long, ld_date As Date, ll_days1 As Long

                    ll_days = Weekday(Today, FirstDayOfWeek.Sunday)
                    ll_days = ll_days - 1

                    ll_days = Weekday(Today, FirstDayOfWeek.Sunday)
                    ll_days = ll_days - 1

                    ' ld_date is the Sunday that starts this week, found as in Current.Week;
                    ' stepping back seven days gives the previous Sunday, and ToDate is the
                    ' Saturday six days after it. On a Wednesday this week's Sunday is 3 days
                    ' back, so FromDate is 10 days back and ToDate 4 days back.
                    ld_date = Today.AddDays(-ll_days)

                    FromDate = ld_date.AddDays(-7)
                    ToDate = FromDate.AddDays(6)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
                End Try
            End Sub


            Public Shared Sub Month(ByRef FromDate As Date, ByRef ToDate As Date)
                Try
                    Dim ll_Month As Long, ll_Day As Long, ll_Year As Long, ls_TargetDate As Object, ld_Date As Date

                    ' AddMonths(-1) moves month and year together, so in January both step back
                    ' and the range becomes 1 to 31 December of the previous year.
                    ld_Date = Date.Today.AddMonths(-1)
                    ll_Month = ld_Date.Month
                    ll_Year = ld_Date.Year

                    ' The first of the month is built as year/month/01 text and converted on
                    ' assignment, as in Current.Month; DaysInMonth then supplies the last day, so
                    ' a previous month of February still ends on 28 or 29.
                    FromDate = ll_Year & "/" & ll_Month & "/" & "01"
                    ll_Day = DateTime.DaysInMonth(ll_Year, ll_Month)
                    ld_Date = ll_Year & "/" & ll_Month & "/" & ll_Day
                    ToDate = ld_Date
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
                End Try
            End Sub

            Public Shared Sub Year(ByRef FromDate As Date, ByRef ToDate As Date)
                Try
                    Dim ll_Year As Long

                    ll_Year = Date.Today.AddYears(-1).Year
                    FromDate = ll_Year & "/01/01"
                    ToDate = ll_Year & "/12/31"
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
                End Try
            End Sub
        End Class

        ''' <summary>
        ''' Ranges for the week, month and year just after the ones holding today; the brackets let
        ''' the class use the keyword Next as its name.
        ''' </summary>
        Public Class [Next]
            Public Shared Sub Week(ByRef FromDate As Date, ByRef ToDate As Date)
                Try
                    Dim ll_days As Long, ld_date As Date, ll_days1 As Long

                    ld_date = DateAdd(DateInterval.Day, 7, Date.Today)
                    ll_days = Weekday(ld_date, FirstDayOfWeek.Sunday)
                    ll_days = ll_days - 1

                    ll_days = Weekday(Today, FirstDayOfWeek.Sunday)
                    ll_days = ll_days - 1

                    ' ld_date is this week's Sunday, worked out from today's weekday; adding seven
                    ' days gives next Sunday and ToDate the Saturday after it. On a Wednesday
                    ' FromDate is 4 days ahead and ToDate 10 days ahead.
                    ld_date = Today.AddDays(-ll_days)

                    FromDate = ld_date.AddDays(7)
                    ToDate = FromDate.AddDays(6)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
                End Try
            End Sub

            Public Shared Sub Month(ByRef FromDate As Date, ByRef ToDate As Date)
                Try
                    Dim ll_Month As Long, ll_Day As Long, ll_Year As Long, ls_TargetDate As Object

                    Dim ld_Date As Date
                    ' AddMonths(1) in December moves to January of the following year, so the year
                    ' and month read from ld_Date always belong together.
                    ld_Date = Date.Today.AddMonths(1)

                    ll_Month = ld_Date.Month
                    ll_Year = ld_Date.Year

                    FromDate = ll_Year & "/" & ll_Month & "/" & "01"

                    ll_Day = DateTime.DaysInMonth(ll_Year, ll_Month)
                    ld_Date = ll_Year & "/" & ll_Month & "/" & ll_Day
                    ToDate = ld_Date
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
                End Try
            End Sub

            Public Shared Sub Year(ByRef FromDate As Date, ByRef ToDate As Date)
                Try
                    Dim ll_Year As Long

                    ll_Year = Date.Today.AddYears(+1).Year
                    FromDate = ll_Year & "/01/01"
                    ToDate = ll_Year & "/12/31"
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
                End Try
            End Sub
        End Class
        ''' <summary>
        ''' A financial year here starts on a configured day and month and runs for one year less a
        ''' day. The constructor has to run first: it loads the day and month into wl_DD and wl_MM,
        ''' which Current, Previous and [Next] read. Verify is Shared and takes the day and month as
        ''' arguments instead, so it needs neither an instance nor a settings row.
        ''' </summary>
        Public Class FinancialYear
            ''' <summary>
            ''' Day of the month on which the financial year starts, from sscNumber1; it stays 0
            ''' when the enabled flag is null, because the constructor returns before reading it.
            ''' </summary>
            Private wl_DD As Long
            ''' <summary>
            ''' Month in which the financial year starts, from sscNumber2; it stays 0 under the same
            ''' null-flag rule as wl_DD.
            ''' </summary>
            Private wl_MM As Long
            Private wb_IsEnable As Boolean
            Public ReadOnly Property IsEnable As Boolean
                Get
                    Return wb_IsEnable
                End Get
            End Property
            Public Sub New()
                Dim dt_ConfigInfo As New DataTable
                Try
                    ' Reads the single settings row for the financial year. Rows(0) assumes that
                    ' row exists; an empty table throws, and the Catch below turns that into a
                    ' message with the object left disabled.
                    Dim ls_sql = "SELECT sscNumber1,sscNumber2,sscYesNo1 FROM SystemSettingsChild WHERE sscID = " & System_Settings_Child_ID.Financial_Year
                    dt_ConfigInfo = clsDataStore.Access.FillStatement(ls_sql)
                    ' A null flag disables the feature and returns at once, so wl_DD and wl_MM
                    ' stay 0 and the range methods have no valid start date to build from.
                    If IsDBNull(dt_ConfigInfo.Rows(0).Item("sscYesNo1")) Then
                        wb_IsEnable = False
                        Return
                    End If
                    ' The day and month are read whenever the flag is not null, so a flag stored
                    ' as False still loads them.
                    wb_IsEnable = dt_ConfigInfo.Rows(0).Item("sscYesNo1")
                    wl_DD = dt_ConfigInfo.Rows(0).Item("sscNumber1")
                    wl_MM = CLng(dt_ConfigInfo.Rows(0).Item("sscNumber2"))
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
                End Try
            End Sub
            Public Sub Current(ByRef FromDate As Date, ByRef ToDate As Date)
                Try
                    Dim ll_Year As Long
                    Dim ld_fromDate, ld_toDate As Date
                    ll_Year = Date.Today.Year
                    ' The start date is this calendar year at the configured month and day, built
                    ' as year/month/day text and converted on assignment. A day the month cannot
                    ' hold, such as 31 in month 4, fails conversion and only shows the message,
                    ' leaving the ByRef dates as they were.
                    ld_fromDate = ll_Year & "/" & wl_MM & "/" & wl_DD
                    ld_toDate = ld_fromDate.AddYears(1)
                    ld_toDate = ld_toDate.AddDays(-1)
                    ' The first attempt spans this year's start to one year later less a day. That
                    ' end is never before 31 December of this year, so today can only fall outside
                    ' the span by being before the start, and the Else then moves the start back a
                    ' year. With day 1 and month 4: in February the first attempt is 1 April this
                    ' year to 31 March next year, today is before it, and the result becomes 1
                    ' April last year to 31 March this year; in May the first attempt is kept.
                    If (ld_fromDate <= Date.Today.Date And ld_toDate >= Date.Today.Date) Then
                    Else
                        ld_fromDate = ld_fromDate.AddYears(-1)
                    End If
                    ' The end is recomputed from the possibly shifted start, so moving the start
                    ' back a year moves the end with it.
                    ld_toDate = ld_fromDate.AddYears(1)
                    ld_toDate = ld_toDate.AddDays(-1)
                    FromDate = ld_fromDate
                    ToDate = ld_toDate
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
                End Try
            End Sub
            Public Sub Previous(ByRef FromDate As Date, ByRef ToDate As Date)
                Try
                    Dim ll_Year As Long
                    Dim ld_fromDate, ld_toDate As Date
                    ll_Year = Date.Today.Year
                    ld_fromDate = ll_Year & "/" & wl_MM & "/" & wl_DD
                    ld_toDate = ld_fromDate.AddYears(1)
                    ld_toDate = ld_toDate.AddDays(-1)
                    If (ld_fromDate <= Date.Today.Date And ld_toDate >= Date.Today.Date) Then
                    Else
                        ld_fromDate = ld_fromDate.AddYears(-1)
                    End If
                    ' After the same search for the year that holds today, one further step back
                    ' gives the year before it; in the February example under Current that is 1
                    ' April two years ago to 31 March last year.
                    ld_fromDate = ld_fromDate.AddYears(-1)
                    ld_toDate = ld_fromDate.AddYears(1)
                    ld_toDate = ld_toDate.AddDays(-1)
                    FromDate = ld_fromDate
                    ToDate = ld_toDate
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
                End Try
            End Sub
            Public Sub [Next](ByRef FromDate As Date, ByRef ToDate As Date)
                Try
                    Dim ll_Year As Long
                    Dim ld_fromDate, ld_toDate As Date
                    ll_Year = Date.Today.Year
                    ld_fromDate = ll_Year & "/" & wl_MM & "/" & wl_DD
                    ld_toDate = ld_fromDate.AddYears(1)
                    ld_toDate = ld_toDate.AddDays(-1)
                    If (ld_fromDate <= Date.Today.Date And ld_toDate >= Date.Today.Date) Then
                    Else
                        ld_fromDate = ld_fromDate.AddYears(-1)
                    End If
                    ' After the same search for the year that holds today, one step forward gives
                    ' the following year; in the February example under Current that is 1 April
                    ' this year to 31 March next year.
                    ld_fromDate = ld_fromDate.AddYears(1)
                    ld_toDate = ld_fromDate.AddYears(1)
                    ld_toDate = ld_toDate.AddDays(-1)
                    FromDate = ld_fromDate
                    ToDate = ld_toDate
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
                End Try
            End Sub
            ''' <summary>
            ''' Applies the same calculation as Current to a day and month passed in rather than the
            ''' loaded fields. An impossible pair such as day 31 in month 2 fails the date
            ''' conversion, shows the message, and leaves FromDate and ToDate unchanged.
            ''' </summary>
            Public Shared Sub Verify(ByVal DD As Long, ByVal MM As Long, ByRef FromDate As Date, ByRef ToDate As Date)
                Try
                    Dim ll_Year As Long
                    Dim ld_fromDate, ld_toDate As Date
                    ll_Year = Date.Today.Year
                    ld_fromDate = ll_Year & "/" & MM & "/" & DD
                    ld_toDate = ld_fromDate.AddYears(1)
                    ld_toDate = ld_toDate.AddDays(-1)
                    If (ld_fromDate <= Date.Today.Date And ld_toDate >= Date.Today.Date) Then
                    Else
                        ld_fromDate = ld_fromDate.AddYears(-1)
                    End If
                    ld_toDate = ld_fromDate.AddYears(1)
                    ld_toDate = ld_toDate.AddDays(-1)
                    FromDate = ld_fromDate
                    ToDate = ld_toDate
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
                End Try
            End Sub

        End Class

    End Class
    ''' <summary>
    ''' Helpers for outbound links whose query part identifies the product and edition, plus a fixed
    ''' live flag.
    ''' </summary>
    Public Class Application
        ''' <summary>
        ''' Builds an outbound link in two parts: one of four fixed pages picked at random, then a
        ''' "?Source=" query value made of the product id and a suffix chosen by the global edition
        ''' lg_Edition.
        ''' </summary>
        Public Shared Function ExitURLFull() As String
            Dim rs As New Random
            Dim rn As Long
            Dim ls_ExtURL As String
            Dim ls_ProductID As String = "QT26"
            Dim ls_SourceVal As String = "?Source="
            ls_ExtURL = ""
            Try
                ' Random.Next excludes its upper bound, so rn is 1 to 4 and Case Else is reached
                ' only by 4; each of the four pages has the same chance of being picked.
                rn = rs.Next(1, 5)
                Select Case rn
                    Case 1
                        ls_ExtURL = "http://www.galbetia.example/index.html"
                    Case 2
                        ls_ExtURL = "http://in.galbetia.example/index.html"
                    Case 3
                        ls_ExtURL = "http://www.galbetia.example/software-products/index.html"

                    Case Else
                        ls_ExtURL = "http://www.galbetia.example/QuotationTracker/index.html"

                End Select
                ' The suffix depends on lg_Edition; an edition that adds no text here leaves
                ' ls_SourceVal as the bare "?Source=" prefix.
                Select Case lg_Edition
                    Case GALBETIA_PRODUCT.Edition.Lite
                        ls_SourceVal = ls_SourceVal & ls_ProductID & "_Lite"
                    Case GALBETIA_PRODUCT.Edition.Basic
                        ls_SourceVal = ls_SourceVal & ls_ProductID & "_Bas_EXE"
                    Case GALBETIA_PRODUCT.Edition.Standard
                        ls_SourceVal = ls_SourceVal & ls_ProductID & "_Std_EXE"
                    Case GALBETIA_PRODUCT.Edition.Professional
                        ls_SourceVal = ls_SourceVal & ls_ProductID & "_Pro_EXE"
                    Case GALBETIA_PRODUCT.Edition.ProEnterprise
                    Case GALBETIA_PRODUCT.Edition.Enterprise
                        ls_SourceVal = ls_SourceVal & ls_ProductID & "_Pre_EXE"
                    Case GALBETIA_PRODUCT.Edition.SQLEnterprise
                        ls_SourceVal = ls_SourceVal & ls_ProductID & "_Ent_EXE"

                End Select
                ' The page and the query are simply joined, so each page string has to end without
                ' a query of its own for the result to hold a single "?".
                ls_ExtURL = ls_ExtURL & ls_SourceVal
                Return ls_ExtURL
            Catch ex As Exception
                ' On failure the message is shown and the function runs off its end, returning
                ' Nothing.
                MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
            End Try
        End Function

        ''' <summary>
        ''' Picks a page at random as ExitURLFull does, but the Source value always ends in "_EXP"
        ''' whatever the edition.
        ''' </summary>
        Public Shared Function ExitURL_Exp() As String
            Dim rs As New Random
            Dim rn As Long
            Dim ls_ExtURL As String
            Dim ls_ProductID As String = "QT26"
            Dim ls_SourceVal As String = "?Source="
            ls_ExtURL = ""
            Try
                rn = rs.Next(1, 5)
                Select Case rn
                    Case 1
                        ls_ExtURL = "http://www.galbetia.example/index.html"
                    Case 2
                        ls_ExtURL = "http://in.galbetia.example/index.html"
                    Case 3
                        ls_ExtURL = "http://www.galbetia.example/software-products/index.html"

                    Case Else
                        ls_ExtURL = "http://www.galbetia.example/QuotationTracker/index.html"

                End Select

                ls_SourceVal = ls_SourceVal & ls_ProductID & "_EXP"


                ls_ExtURL = ls_ExtURL & ls_SourceVal
                Return ls_ExtURL
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
            End Try
        End Function

        ''' <summary>
        ''' Returns only the edition-specific query part, starting with "?Source=", with no page in
        ''' front of it; the edition branches match those in ExitURLFull.
        ''' </summary>
        Public Shared Function ExitUrl_Ext() As String
            Dim ls_ProductID As String = "QT26"
            Dim ls_SourceVal As String = "?Source="
            Try


                Select Case lg_Edition
                    Case GALBETIA_PRODUCT.Edition.Lite
                        ls_SourceVal = ls_SourceVal & ls_ProductID & "_Lite"
                    Case GALBETIA_PRODUCT.Edition.Basic
                        ls_SourceVal = ls_SourceVal & ls_ProductID & "_Bas_EXE"
                    Case GALBETIA_PRODUCT.Edition.Standard
                        ls_SourceVal = ls_SourceVal & ls_ProductID & "_Std_EXE"
                    Case GALBETIA_PRODUCT.Edition.Professional
                        ls_SourceVal = ls_SourceVal & ls_ProductID & "_Pro_EXE"
                    Case GALBETIA_PRODUCT.Edition.ProEnterprise
                    Case GALBETIA_PRODUCT.Edition.Enterprise
                        ls_SourceVal = ls_SourceVal & ls_ProductID & "_Pre_EXE"
                    Case GALBETIA_PRODUCT.Edition.SQLEnterprise
                        ls_SourceVal = ls_SourceVal & ls_ProductID & "_Ent_EXE"

                End Select

                Return ls_SourceVal
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
            End Try
        End Function
        ''' <summary>
        ''' Fixed at True; the property reads no setting and checks nothing about the environment.
        ''' </summary>
        Public Shared ReadOnly Property IsLive As Boolean
            Get
                Return True
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Groups the outbound messaging helpers for mail, SMS and chat links.
    ''' </summary>
    Public Class Utility
        ''' <summary>
        ''' The two SendMail methods take every SMTP setting as arguments and keep no state; the
        ''' nested Employee and Customer classes load their settings once from the database and then
        ''' send with them.
        ''' </summary>
        Public Class Mail

            ''' <summary>
            ''' Sends one plain-text message through the given SMTP server, logging in as EmailID,
            ''' which also serves as the From and Sender address.
            ''' </summary>
            Public Sub SendMail(ByVal HostName As String,
                                ByVal PortNumber As Long,
                                ByVal EmailID As String,
                                ByVal Password As String,
                                ByVal ToEmailId As String,
                                ByVal ToEmailSubject As String,
                                ByVal ToEmailMessage As String)
                Dim mailMessage As MailMessage
                Dim objSMTPClient As SmtpClient
                Dim fromAddress As MailAddress

                Try
                    mailMessage = New MailMessage()
                    objSMTPClient = New SmtpClient()

                    objSMTPClient.Host = HostName
                    ' SmtpClient rejects a port of zero or less with an exception, which ends in
                    ' the error box below; a Long outside the Integer range fails the narrowing
                    ' conversion in the same way.
                    objSMTPClient.Port = PortNumber
                    objSMTPClient.Credentials = New System.Net.NetworkCredential(EmailID, Password)
                    ' SSL is switched on for every send through this method, so the named host has
                    ' to accept an encrypted connection on the given port.
                    objSMTPClient.EnableSsl = True

                    fromAddress = New MailAddress(EmailID)

                    Dim sender As New MailAddress(EmailID) ' Set this to any address

                    ' To.Add parses the address text, so a malformed address throws before
                    ' anything is sent; a comma-separated list adds several recipients.
                    mailMessage.To.Add(ToEmailId)
                    mailMessage.From = fromAddress
                    mailMessage.Sender = sender
                    mailMessage.Subject = ToEmailSubject
                    mailMessage.Body = ToEmailMessage

                    objSMTPClient.Send(mailMessage)
                Catch ex As Exception
                    ' Every failure, a bad address or a refused login alike, is shown with the
                    ' same prefix and not passed on, so the caller cannot tell whether the mail
                    ' went out.
                    MsgBox("Invalid Email Setting Details." & vbNewLine & ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
                End Try
            End Sub

            ''' <summary>
            ''' Takes the same arguments and follows the same steps as SendMail; its error box shows
            ''' only the exception message, without the settings prefix.
            ''' </summary>
            Public Sub SendMail_Attachment(ByVal HostName As String,
                               ByVal PortNumber As Long,
                               ByVal EmailID As String,
                               ByVal Password As String,
                               ByVal ToEmailId As String,
                               ByVal ToEmailSubject As String,
                               ByVal ToEmailMessage As String)
                Dim mailMessage As MailMessage
                Dim objSMTPClient As SmtpClient
                Dim fromAddress As MailAddress

                Try
                    mailMessage = New MailMessage()
                    objSMTPClient = New SmtpClient()

                    objSMTPClient.Host = HostName
                    objSMTPClient.Port = PortNumber
                    objSMTPClient.Credentials = New System.Net.NetworkCredential(EmailID, Password)
                    objSMTPClient.EnableSsl = True

                    fromAddress = New MailAddress(EmailID)

                    Dim sender As New MailAddress(EmailID) ' Set this to any address

                    mailMessage.To.Add(ToEmailId)
                    mailMessage.From = fromAddress
                    mailMessage.Sender = sender
                    mailMessage.Subject = ToEmailSubject
                    mailMessage.Body = ToEmailMessage

                    objSMTPClient.Send(mailMessage)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
                End Try
            End Sub

            Public Sub New()
            End Sub

            ''' <summary>
            ''' Holds the SMTP settings stored for employee mail, loaded once in the constructor;
            ''' SendMail then sends with them only while IsEnable is True.
            ''' </summary>
            Public Class Employee
                Private ws_password As String
                Private ws_cpName As String
                Private ws_cpEmail As String
                Private ws_cpHostName As String
                Private wl_Port As Long
                ''' <summary>
                ''' Decrypted SMTP password used for the login; empty when the stored text is null
                ''' or empty.
                ''' </summary>
                Private ws_cpPassword As String
                Private wb_SSL As Boolean
                ''' <summary>
                ''' Taken from sscYesNo1; while it is False, SendMail returns at once without
                ''' contacting the server and without any message.
                ''' </summary>
                Private wb_CP_MailEnabled As Boolean

                Public ReadOnly Property IsEnable As Boolean
                    Get
                        Return wb_CP_MailEnabled
                    End Get
                End Property

                Public Sub New()
                    Dim ls_sql As String
                    Dim adoRs As New DataTable
                    ' The constructor has no error handler: a missing settings row makes Rows(0)
                    ' throw, and that exception reaches whoever creates the object.
                    ls_sql = "SELECT sscText1,sscText2,sscText3,sscNumber1,sscText4,sscYesNo1,sscYesNo2 FROM SystemSettingsChild WHERE sscID = " & System_Settings_Child_ID.Email_Setting_Employee
                    adoRs = clsDataStore.Access.FillStatement(ls_sql)

                    ' Each column is read the same way: DBNull becomes an empty string, 0 or
                    ' False, so the send code never meets DBNull.
                    If IsDBNull(adoRs.Rows(0).Item("sscText1")) Then
                        ws_cpName = ""
                    Else
                        ws_cpName = adoRs.Rows(0).Item("sscText1")
                    End If

                    If IsDBNull(adoRs.Rows(0).Item("sscText2")) Then
                        ws_cpEmail = ""
                    Else
                        ws_cpEmail = adoRs.Rows(0).Item("sscText2")
                    End If

                    If IsDBNull(adoRs.Rows(0).Item("sscText3")) Then
                        ws_cpHostName = ""
                    Else
                        ws_cpHostName = adoRs.Rows(0).Item("sscText3")
                    End If

                    If IsDBNull(adoRs.Rows(0).Item("sscNumber1")) Then
                        wl_Port = 0
                    Else
                        ' The numeric column converts implicitly to Long on assignment; a null
                        ' port leaves 0, which SmtpClient refuses when SendMail runs.
                        wl_Port = adoRs.Rows(0).Item("sscNumber1")
                    End If

                    ' Decrypt is called only for non-empty text, so an empty or null column gives
                    ' an empty password without touching ClsEncryptDecrypt.
                    If IsDBNull(adoRs.Rows(0).Item("sscText4")) Then
                        ws_cpPassword = ""
                    ElseIf adoRs.Rows(0).Item("sscText4") = "" Then
                        ws_cpPassword = ""
                    Else
                        ws_password = ClsEncryptDecrypt.Decrypt(adoRs.Rows(0).Item("sscText4"))
                        ws_cpPassword = ws_password
                    End If
                    If IsDBNull(adoRs.Rows(0).Item("sscYesNo2")) Then
                        wb_SSL = False
                    Else
                        wb_SSL = adoRs.Rows(0).Item("sscYesNo2")
                    End If
                    If IsDBNull(adoRs.Rows(0).Item("sscYesNo1")) Then
                        wb_CP_MailEnabled = False
                    Else
                        wb_CP_MailEnabled = adoRs.Rows(0).Item("sscYesNo1")
                    End If
                End Sub

                ''' <summary>
                ''' Sends one plain-text message with the stored settings; when mail is disabled
                ''' nothing happens and nothing is shown.
                ''' </summary>
                Public Sub SendMail(ByVal EmailId As String,
                                    ByVal EmailSubject As String,
                                    ByVal EmailMessage As String)
                    Try
                        If wb_CP_MailEnabled = False Then
                            Exit Sub
                        End If

                        Dim mailMessage As New MailMessage()
                        Dim objSMTPClient As SmtpClient = New SmtpClient()

                        objSMTPClient.Host = ws_cpHostName
                        objSMTPClient.Port = wl_Port
                        objSMTPClient.Credentials = New System.Net.NetworkCredential(ws_cpEmail, ws_cpPassword)
                        objSMTPClient.EnableSsl = True

                        ' The stored account address is used as the login name, the From address
                        ' and the Sender alike.
                        Dim fromAddress As New MailAddress(ws_cpEmail)
                        Dim sender As New MailAddress(ws_cpEmail) ' Set this to any address

                        mailMessage.To.Add(EmailId)
                        mailMessage.From = fromAddress
                        mailMessage.Sender = sender
                        mailMessage.Subject = EmailSubject
                        mailMessage.Body = EmailMessage

                        objSMTPClient.Send(mailMessage)
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
                    End Try
                End Sub

            End Class


            ''' <summary>
            ''' Loads the customer mail settings under the same rules as Employee; its SendMail can
            ''' also send an HTML body and one attached file.
            ''' </summary>
            Public Class Customer
                Private ws_password As String
                Private ws_cpName As String
                Private ws_cpEmail As String
                Private ws_cpHostName As String
                Private wl_Port As Long
                Private ws_cpPassword As String
                Private wb_SSL As Boolean
                Private wb_CP_MailEnabled As Boolean

                Public ReadOnly Property IsEnable As Boolean
                    Get
                        Return wb_CP_MailEnabled
                    End Get
                End Property


                Public Sub New()
                    Dim ls_sql As String
                    Dim adoRs As New DataTable
                    ' Reads the customer mail row; as in Employee, a missing row makes the
                    ' constructor throw to its caller.
                    ls_sql = "SELECT sscText1,sscText2,sscText3,sscNumber1,sscText4,sscYesNo1,sscYesNo2 FROM SystemSettingsChild WHERE sscID = " & System_Settings_Child_ID.Email_Setting_Customer
                    adoRs = clsDataStore.Access.FillStatement(ls_sql)

                    If IsDBNull(adoRs.Rows(0).Item("sscText1")) Then
                        ws_cpName = ""
                    Else
                        ws_cpName = adoRs.Rows(0).Item("sscText1")
                    End If

                    If IsDBNull(adoRs.Rows(0).Item("sscText2")) Then
                        ws_cpEmail = ""
                    Else
                        ws_cpEmail = adoRs.Rows(0).Item("sscText2")
                    End If

                    If IsDBNull(adoRs.Rows(0).Item("sscText3")) Then
                        ws_cpHostName = ""
                    Else
                        ws_cpHostName = adoRs.Rows(0).Item("sscText3")
                    End If

                    If IsDBNull(adoRs.Rows(0).Item("sscNumber1")) Then
                        wl_Port = 0
                    Else
                        wl_Port = adoRs.Rows(0).Item("sscNumber1")
                    End If

                    ' An empty or null password column skips decryption and leaves an empty
                    ' password, as in Employee.
                    If IsDBNull(adoRs.Rows(0).Item("sscText4")) Then
                        ws_cpPassword = ""
                    ElseIf adoRs.Rows(0).Item("sscText4") = "" Then
                        ws_cpPassword = ""
                    Else
                        ws_password = ClsEncryptDecrypt.Decrypt(adoRs.Rows(0).Item("sscText4"))
                        ws_cpPassword = ws_password
                    End If
                    If IsDBNull(adoRs.Rows(0).Item("sscYesNo2")) Then
                        wb_SSL = False
                    Else
                        wb_SSL = adoRs.Rows(0).Item("sscYesNo2")
                    End If
                    If IsDBNull(adoRs.Rows(0).Item("sscYesNo1")) Then
                        wb_CP_MailEnabled = False
                    Else
                        wb_CP_MailEnabled = adoRs.Rows(0).Item("sscYesNo1")
                    End If
                End Sub

                ''' <summary>
                ''' Sends one message to EmailId; IsHTML marks the body as HTML, and a non-empty
                ''' AttachmetFile path adds that file. Nothing happens while mail is disabled.
                ''' </summary>
                Public Sub SendMail(ByVal EmailId As String,
                                    ByVal EmailSubject As String,
                                    ByVal EmailMessage As String,
                                    Optional ByVal IsHTML As Boolean = False,
                                    Optional ByVal AttachmetFile As String = "")
                    Try
                        If wb_CP_MailEnabled = False Then
                            Exit Sub
                        End If

                        ' Using closes the attached file and the connection whether or not the send succeeds.
                        ' The attachments are named too: Mono's MailMessage.Dispose leaves them open.
                        Using mailMessage As New MailMessage(), lo_Attachments As AttachmentCollection = mailMessage.Attachments, objSMTPClient As SmtpClient = New SmtpClient()
                            objSMTPClient.Host = ws_cpHostName
                            objSMTPClient.Port = wl_Port
                            objSMTPClient.Credentials = New System.Net.NetworkCredential(ws_cpEmail, ws_cpPassword)
                            objSMTPClient.EnableSsl = True

                            Dim fromAddress As New MailAddress(ws_cpEmail)
                            Dim sender As New MailAddress(ws_cpEmail) ' Set this to any address

                            mailMessage.To.Add(EmailId)
                            mailMessage.From = fromAddress
                            mailMessage.Sender = sender
                            mailMessage.Subject = EmailSubject
                            mailMessage.Body = EmailMessage
                            mailMessage.IsBodyHtml = IsHTML

                            If AttachmetFile <> "" Then
                                ' The Attachment constructor opens the file by its path, so a
                                ' missing or locked file throws here; the mail is not sent and the
                                ' error box reports it.
                                Dim attachment = New System.Net.Mail.Attachment(AttachmetFile)
                                mailMessage.Attachments.Add(attachment)

                            End If
                            ' Send runs inside the Using block, so the attachment stream is still
                            ' open while the message is written out and is closed only when the
                            ' block ends.
                            objSMTPClient.Send(mailMessage)
                        End Using
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
                    End Try
                End Sub

            End Class

        End Class
        ''' <summary>
        ''' SendSMS fills a complete URL template on each call; the nested Employee and Customer
        ''' classes fill the credential placeholders once when built and the number and message on
        ''' each send.
        ''' </summary>
        Public Class SMS

            Public Sub SendSMS(ByVal URL As String,
                                    ByVal UserName As String,
                                    ByVal Password As String,
                                    ByVal SenderName As String,
                                    ByVal ToMobileNo As String,
                                    ByVal ToSMSMessage As String)

                Dim strURL As String
                strURL = String.Empty

                Dim UN As String
                Dim PWD As String
                Dim sID As String
                Dim MNO As String
                Dim MSG As String

                UN = "@un@"
                PWD = "@pwd@"
                sID = "@sID@"
                MNO = "@mno@"
                MSG = "@msg@"

                Try
                    Dim wClient = New System.Net.WebClient

                    strURL = URL
                    ' Each value passes through Uri.EscapeDataString, so a message "Hi & bye"
                    ' becomes "Hi%20%26%20bye" and cannot split the query string; "@" is escaped
                    ' to %40, so a substituted value can never form a placeholder for a later
                    ' Replace. A Nothing argument makes EscapeDataString throw, ending in the
                    ' message box.
                    strURL = strURL.Replace(UN, Uri.EscapeDataString(UserName))
                    strURL = strURL.Replace(PWD, Uri.EscapeDataString(Password))
                    strURL = strURL.Replace(sID, Uri.EscapeDataString(SenderName))
                    strURL = strURL.Replace(MNO, Uri.EscapeDataString(ToMobileNo))
                    ' String.Replace is case-sensitive, so the template has to spell each
                    ' placeholder exactly, including the mixed case of @sID@; a placeholder
                    ' missing from the template is simply skipped.
                    strURL = strURL.Replace(MSG, Uri.EscapeDataString(ToSMSMessage))

                    Dim rurl = strURL
                    Dim gc_Result As String
                    ' UploadString sends a request to the built URL and blocks until the gateway
                    ' answers; an error status from the gateway surfaces as a WebException and
                    ' ends in the message box.
                    gc_Result = wClient.UploadString(rurl, "POST")
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
                End Try
            End Sub

            ''' <summary>
            ''' Employee SMS settings, loaded once by the constructor; SendSMS fills in only the
            ''' number and message.
            ''' </summary>
            Public Class Employee
                Private ws_CP_url As String
                Private wb_CP_SmsEnabled As Boolean

                Public ReadOnly Property IsEnable As Boolean
                    Get
                        Return wb_CP_SmsEnabled
                    End Get
                End Property

                ''' <summary>
                ''' Sends one SMS with the stored template; nothing is sent and nothing shown while
                ''' SMS is disabled.
                ''' </summary>
                Public Sub SendSMS(ByVal MobileNo As String, ByVal SMSMessage As String)
                    Dim strURL As String
                    strURL = String.Empty

                    Dim MNO As String
                    Dim MSG As String

                    MNO = "@mno@"
                    MSG = "@msg@"

                    Try
                        If wb_CP_SmsEnabled = False Then
                            Exit Sub
                        End If

                        Dim wClient = New System.Net.WebClient

                        strURL = ws_CP_url
                        ' Only the number and message are replaced here; the credentials were
                        ' escaped once during construction, so they are not escaped a second time.
                        strURL = strURL.Replace(MNO, Uri.EscapeDataString(MobileNo))
                        strURL = strURL.Replace(MSG, Uri.EscapeDataString(SMSMessage))

                        Dim rurl = strURL
                        Dim gc_Result As String
                        gc_Result = wClient.UploadString(rurl, "POST")

                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
                    End Try
                End Sub

                ''' <summary>
                ''' The constructor has no error handler, so a missing settings row throws out of it
                ''' to the caller.
                ''' </summary>
                Public Sub New()

                    ws_CP_url = String.Empty

                    Dim UserName As String
                    Dim Password As String
                    Dim SenderId As String
                    Dim ls_sql As String
                    Dim ds_ConfigInfo As New DataTable
                    UserName = String.Empty
                    Password = String.Empty
                    SenderId = String.Empty
                    Dim Password_Decrypt As String

                    ' Reads the employee SMS row: sscText1 holds the URL template, sscText2 the
                    ' user name, sscText3 the encrypted password, sscText4 the sender id and
                    ' sscYesNo1 the enabled flag.
                    ls_sql = "SELECT sscText1, sscText2, sscText3 , sscText4 , sscYesNo1 FROM SystemSettingsChild WHERE sscID = " & System_Settings_Child_ID.CP_SMS_EMP
                    ds_ConfigInfo = clsDataStore.Access.FillStatement(ls_sql)

                    If IsDBNull(ds_ConfigInfo.Rows(0).Item("sscText1")) Then
                        ws_CP_url = ""
                    Else
                        ws_CP_url = ds_ConfigInfo.Rows(0).Item("sscText1")
                    End If


                    If IsDBNull(ds_ConfigInfo.Rows(0).Item("sscText2")) Then
                        UserName = ""
                    Else
                        UserName = ds_ConfigInfo.Rows(0).Item("sscText2")
                    End If


                    If IsDBNull(ds_ConfigInfo.Rows(0).Item("sscText3")) Then
                        Password = ""
                    Else
                        ' Decrypt runs only on non-empty text; an empty or null password
                        ' substitutes as an empty string.
                        If ds_ConfigInfo.Rows(0).Item("sscText3") = "" Then
                            Password = ""
                        Else
                            Password_Decrypt = ClsEncryptDecrypt.Decrypt((ds_ConfigInfo.Rows(0).Item("sscText3")))
                            Password = Password_Decrypt
                        End If
                    End If

                    If IsDBNull(ds_ConfigInfo.Rows(0).Item("sscText4")) Then
                        SenderId = ""
                    Else
                        SenderId = ds_ConfigInfo.Rows(0).Item("sscText4")
                    End If

                    If IsDBNull(ds_ConfigInfo.Rows(0).Item("sscYesNo1")) Then
                        wb_CP_SmsEnabled = False
                    Else
                        wb_CP_SmsEnabled = ds_ConfigInfo.Rows(0).Item("sscYesNo1")
                    End If

                    Dim ws_userness As String = "@un@"
                    Dim ws_password As String = "@pwd@"
                    Dim ws_SenderId As String = "@sID@"


                    ' The credentials go into the template once, here, and stay in ws_CP_url; a
                    ' change to the stored settings takes effect only in a new instance.
                    ws_CP_url = ws_CP_url.Replace(ws_userness, Uri.EscapeDataString(UserName))
                    ws_CP_url = ws_CP_url.Replace(ws_password, Uri.EscapeDataString(Password))
                    ws_CP_url = ws_CP_url.Replace(ws_SenderId, Uri.EscapeDataString(SenderId))

                End Sub
            End Class

            ''' <summary>
            ''' Works exactly as the Employee SMS class but reads the customer SMS settings row.
            ''' </summary>
            Public Class Customer
                Private ws_CP_url As String
                Private wb_CP_SmsEnabled As Boolean
                Public ReadOnly Property IsEnable As Boolean
                    Get
                        Return wb_CP_SmsEnabled
                    End Get
                End Property

                Public Sub SendSMS(ByVal MobileNo As String, ByVal SMSMessage As String)
                    Dim strURL As String
                    strURL = String.Empty

                    Dim MNO As String
                    Dim MSG As String

                    MNO = "@mno@"
                    MSG = "@msg@"

                    Try
                        If wb_CP_SmsEnabled = False Then
                            Exit Sub
                        End If

                        Dim wClient = New System.Net.WebClient

                        strURL = ws_CP_url
                        strURL = strURL.Replace(MNO, Uri.EscapeDataString(MobileNo))
                        strURL = strURL.Replace(MSG, Uri.EscapeDataString(SMSMessage))

                        Dim rurl = strURL
                        Dim gc_Result As String
                        gc_Result = wClient.UploadString(rurl, "POST")

                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
                    End Try
                End Sub

                Public Sub New()

                    ws_CP_url = String.Empty

                    Dim UserName As String
                    Dim Password As String
                    Dim SenderId As String
                    Dim ls_sql As String
                    Dim ds_ConfigInfo As New DataTable
                    UserName = String.Empty
                    Password = String.Empty
                    SenderId = String.Empty
                    Dim Password_Decrypt As String

                    ' Reads the customer SMS row with the same column meanings as the employee
                    ' row; a missing row throws out of the constructor.
                    ls_sql = "SELECT sscText1, sscText2, sscText3 , sscText4 , sscYesNo1 FROM SystemSettingsChild WHERE sscID = " & System_Settings_Child_ID.CP_SMS_CUST
                    ds_ConfigInfo = clsDataStore.Access.FillStatement(ls_sql)

                    If IsDBNull(ds_ConfigInfo.Rows(0).Item("sscText1")) Then
                        ws_CP_url = ""
                    Else
                        ws_CP_url = ds_ConfigInfo.Rows(0).Item("sscText1")
                    End If


                    If IsDBNull(ds_ConfigInfo.Rows(0).Item("sscText2")) Then
                        UserName = ""
                    Else
                        UserName = ds_ConfigInfo.Rows(0).Item("sscText2")
                    End If


                    If IsDBNull(ds_ConfigInfo.Rows(0).Item("sscText3")) Then
                        Password = ""
                    Else
                        If ds_ConfigInfo.Rows(0).Item("sscText3") = "" Then
                            Password = ""
                        Else
                            Password_Decrypt = ClsEncryptDecrypt.Decrypt((ds_ConfigInfo.Rows(0).Item("sscText3")))
                            Password = Password_Decrypt
                        End If
                    End If

                    If IsDBNull(ds_ConfigInfo.Rows(0).Item("sscText4")) Then
                        SenderId = ""
                    Else
                        SenderId = ds_ConfigInfo.Rows(0).Item("sscText4")
                    End If

                    If IsDBNull(ds_ConfigInfo.Rows(0).Item("sscYesNo1")) Then
                        wb_CP_SmsEnabled = False
                    Else
                        wb_CP_SmsEnabled = ds_ConfigInfo.Rows(0).Item("sscYesNo1")
                    End If

                    Dim ws_userness As String = "@un@"
                    Dim ws_password As String = "@pwd@"
                    Dim ws_SenderId As String = "@sID@"


                    ' As in the employee class, the credentials are substituted once and escaped,
                    ' leaving only the number and message for each send.
                    ws_CP_url = ws_CP_url.Replace(ws_userness, Uri.EscapeDataString(UserName))
                    ws_CP_url = ws_CP_url.Replace(ws_password, Uri.EscapeDataString(Password))
                    ws_CP_url = ws_CP_url.Replace(ws_SenderId, Uri.EscapeDataString(SenderId))

                End Sub

            End Class


        End Class
        ''' <summary>
        ''' Opens a prefilled chat link with whatever program the shell uses for https links; the
        ''' user sends the message from there, not this code.
        ''' </summary>
        Public Class WhatsApp

            ''' <summary>
            ''' UseShellExecute hands the string to the shell, which is what lets a URL rather than
            ''' an executable path be opened; the window style asks for a maximised window. A
            ''' failure to start only shows a message.
            ''' </summary>
            Private Sub wp_ProcessInfo(ByVal ProcessName As String)

                Try
                    Dim Myprocess As New Process
                    Dim MyProcessInfo As New ProcessStartInfo
                    MyProcessInfo.FileName = ProcessName
                    MyProcessInfo.UseShellExecute = True
                    MyProcessInfo.WindowStyle = ProcessWindowStyle.Maximized
                    Myprocess.StartInfo = MyProcessInfo
                    Process.Start(MyProcessInfo)
                    Myprocess.Dispose()
                    MyProcessInfo = Nothing
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
                End Try
            End Sub

            ''' <summary>
            ''' ToMobileNo goes into the link path unescaped, so it has to be given exactly as it
            ''' should appear there; only the message text is escaped.
            ''' </summary>
            Public Sub SendWhatsApp(ByVal ToMobileNo As String, ByVal ToMessage As String)

                Dim wsurl As String
                wsurl = String.Empty

                Try
                    Dim wClient = New System.Net.WebClient

                    ' Builds the wa.me chat link from the number and the message, the message encoded.
                    wsurl = "https://wa.me/"
                    wsurl = wsurl & ToMobileNo
                    wsurl = wsurl & "/" & "?text=" & Uri.EscapeDataString(ToMessage)

                    wp_ProcessInfo(wsurl)

                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
                End Try

            End Sub
        End Class

    End Class

    Partial Public Class Data
        ''' <summary>
        ''' Root folder for backups, read once by the constructor; an unset value ends up as an
        ''' empty string, which Backup treats as not set because Directory.Exists is False for it.
        ''' </summary>
        Private ws_BackupPath As String
        Public Sub New()
            Try
                Dim ls_sql As String

                ls_sql = "SELECT sscText1 FROM SystemSettingsChild WHERE sscID = " & System_Settings_Child_ID.Backup_Path
                ' Appending "" turns a Nothing result from GetSingleValue into an empty string.
                ws_BackupPath = clsDataStore.Access.GetSingleValue(ls_sql) & ""
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
            End Try
        End Sub

        ''' <summary>
        ''' Backups go into a month subfolder of ws_BackupPath: SQLEnterprise and Enterprise back up
        ''' the SQL Server database, and every other edition zips the Access data folder.
        ''' </summary>
        Public Sub Backup()
            Try
                ' The folder is checked as it stands now, not when the constructor ran, so a
                ' folder created or removed since then is seen here.
                If System.IO.Directory.Exists(ws_BackupPath) Then
                    Select Case True
                        ' Select Case True runs the first Case whose expression is True; both
                        ' edition tests sit in that one expression.
                        Case lg_Edition = GALBETIA_PRODUCT.Edition.SQLEnterprise Or lg_Edition = GALBETIA_PRODUCT.Edition.Enterprise
                            wp_Backup_SQL()
                        Case Else
                            wp_Backup_Access()
                    End Select
                Else
                    MsgBox("Backup path not set." & vbNewLine & "Kindly Contact Administrator.", MsgBoxStyle.Critical, gc_ApplicationName)
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
            End Try
        End Sub

        ''' <summary>
        ''' Runs three steps on BackupPath in order and stops at the first that returns False:
        ''' wf_CreateDirectory_Backup, then the marker file written, checked and deleted under
        ''' BkTemp, then wf_DeleteDirectory_Backup. An exception shows its message and the function
        ''' returns False, its default.
        ''' </summary>
        Public Function Verify(ByVal BackupPath As String) As Boolean
            Dim ReturnValue As Boolean
            Try
                ReturnValue = wf_CreateDirectory_Backup(BackupPath)
                If ReturnValue = False Then
                    Return False
                End If

                ReturnValue = wf_MkNotePadFile_Backup(BackupPath)
                If ReturnValue = False Then
                    Return False
                End If
                ReturnValue = wf_DeleteDirectory_Backup(BackupPath)
                If ReturnValue = False Then
                    Return False
                End If

                Return True
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
            End Try
        End Function

        ''' <summary>
        ''' Writes a marker line to BkTemp inside the given folder, has wp_VerifyNotepadContent_Bup
        ''' read it back, and deletes it. StreamWriter does not create BkTemp, so a missing folder
        ''' throws and the function returns False.
        ''' </summary>
        Private Function wf_MkNotePadFile_Backup(ByVal FilePath As String) As Boolean
            Try
                Dim ls_Path As String = FilePath + "\BkTemp\QuotationTracker.txt"
                Dim objWriter As System.IO.StreamWriter
                If ls_Path = "" Then
                    Exit Function
                End If
                ' The writer opens in append mode, so a marker file left by an interrupted run is
                ' extended rather than replaced; its first line still decides the check.
                objWriter = New System.IO.StreamWriter(ls_Path, True)
                objWriter.WriteLine("QuotationTracker Backup")
                objWriter.Close()

                ' wp_VerifyNotepadContent_Bup reports a mismatch only by message box and returns
                ' nothing, so the deletion and the True below follow either way.
                wp_VerifyNotepadContent_Bup(FilePath)

                System.IO.File.Delete(ls_Path)
                Return True
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Reads only the first line and compares it exactly, case included, with the text the
        ''' writer put there.
        ''' </summary>
        Private Sub wp_VerifyNotepadContent_Bup(ByVal FilePath As String)
            Dim Fso As System.IO.StreamReader
            Dim ls_FileContent As String = ""
            Dim ls_FilePath As String

            Try
                Dim line As String
                ls_FilePath = FilePath & "\BkTemp\QuotationTracker.txt"
                Fso = System.IO.File.OpenText(ls_FilePath)

                line = Fso.ReadLine()
                If line = "QuotationTracker Backup" Then
                    Fso.Dispose()
                Else
                    Fso.Dispose()
                    MsgBox("File not found", MsgBoxStyle.Critical, gc_ApplicationName)
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
            Finally
                Fso = Nothing
            End Try
        End Sub

        Private Sub wp_Backup_Access()
            Dim strCurDateTime As String
            Dim strCurTime As String
            Dim strBackupPath As String
            Dim lobj_Compressor As KellermanSoftware.SharpZipWrapper.ZipHelper
            Dim strPath As String
            Dim temp As String
            Dim ls_FileName As String
            Try
                strCurDateTime = Date.Now.ToShortDateString
                strCurTime = Date.Now.ToLongTimeString
                ' wf_ReadINI_DBPath supplies the database file path; removing the fixed database
                ' file name leaves its folder, whose files are then zipped.
                strPath = wf_ReadINI_DBPath()
                lobj_Compressor = New KellermanSoftware.SharpZipWrapper.ZipHelper
                strPath = strPath.Replace("\QuotationTracker.mdb", "")
                ' Format with "MMMM/yy" gives the full month name and a two-digit year, the "/"
                ' standing for the culture's date separator; the Replace turns a "/" into "-", so
                ' a backup in March of a year ending 24 goes into a folder named March-24.
                strBackupPath = ws_BackupPath & "\" & Format(Date.Today, "MMMM/yy").Replace("/", "-")
                ' The month subfolder is created on the first backup in each month, so that
                ' month's backups sit together.
                If wp_CheckDirectory(strBackupPath) = False Then
                    wp_CreateDirectory(strBackupPath)
                End If
                ' The short date and long time texts follow the culture; with "/" and ":"
                ' separators a date d/m/yyyy becomes d_m_yyyy and a time h:mm:ss becomes h_mm_ss,
                ' giving a name QT_Data_d_m_yyyy_h_mm_ss.bup. Names are unique only to the second.
                strCurDateTime = strCurDateTime.Replace("/", "_")
                strCurTime = strCurTime.Replace(":", "_")
                ls_FileName = strBackupPath & "\" & "QT_Data_" & strCurDateTime & "_" & strCurTime & ".bup"
                wp_CheckValidFileName(ls_FileName, ls_FileName)
                ' The zip helper packs the files of the data folder that match "*.*" into the .bup
                ' file; success is judged afterwards only by whether that file exists.
                lobj_Compressor.AddFilesToZip(ls_FileName, strPath, "*.*", True, "")
                If IO.File.Exists(ls_FileName) Then
                    MsgBox("Backup completed " & vbNewLine & "File Name: " & ls_FileName, MsgBoxStyle.Information + MsgBoxStyle.ApplicationModal + _
                       MsgBoxStyle.OkOnly, gc_ApplicationName)
                Else
                    MsgBox("Backup Failed" & vbNewLine & "File Name: " & ls_FileName, MsgBoxStyle.Critical, gc_ApplicationName)
                End If
                strCurDateTime = Nothing
                strCurTime = Nothing
                ls_FileName = Nothing
                lobj_Compressor = Nothing
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
            End Try
        End Sub

        Private Sub wp_Backup_SQL()
            Try
                Dim ls_BackupPath As String
                Dim ls_DBName As String
                Dim ls_FileName As String
                Dim ls_sql As String

                ' The backup goes into the same month subfolder layout as the Access backup,
                ' created on first use.
                ls_BackupPath = ws_BackupPath & "\" & Format(Date.Today, "MMMM/yy").Replace("/", "-")

                If wp_CheckDirectory(ls_BackupPath) = False Then
                    wp_CreateDirectory(ls_BackupPath)
                End If


                'Backup database statement
                ls_DBName = wf_ReadINI_SQLDBName()
                ' MMM is the abbreviated month name and hh the 12-hour clock, so a morning and an
                ' evening backup at the same clock reading on one day get the same file name, and
                ' NOINIT then appends the second backup set to the existing file.
                ls_FileName = ls_BackupPath & "\" & ls_DBName & "_" & Format(Now, "yyyyMMMdd_hhmmss") & ".bak"
                ' Builds a T-SQL BACKUP DATABASE statement: a "]" in the database name is doubled
                ' inside the brackets, and each quote in the path and name is doubled inside the
                ' N'...' literals, so neither value can end its delimiter early. NOINIT appends to
                ' an existing file, SKIP ignores media expiry checks, and STATS = 10 has the
                ' server report progress every ten percent.
                ls_sql = "Backup Database[" & Replace(ls_DBName, "]", "]]") & "] TO DISK = N'" & ls_FileName.Replace("'", "''") & "'" & _
                        " WITH NOFORMAT, NOINIT, NAME = N'" & Replace(ls_DBName, "'", "''") & "-Full Database Backup', SKIP, NOREWIND, NOUNLOAD, STATS = 10"
                ' The statement runs on the database server, so ls_FileName is a path on that
                ' server; the File.Exists test below finds the file only when the same path is
                ' visible from this machine.
                clsDataStore.Access.UpdateStatement(ls_sql)

                If IO.File.Exists(ls_FileName) Then
                    MsgBox("Backup Completed. " & vbNewLine & "File Name: " & ls_FileName, MsgBoxStyle.Information + MsgBoxStyle.ApplicationModal + _
                   MsgBoxStyle.OkOnly, gc_ApplicationName)
                Else
                    MsgBox("Backup Failed. " & vbNewLine & "File Name: " & ls_FileName, MsgBoxStyle.Critical, gc_ApplicationName)
                End If
            Catch ex As Exception
                ' Err.Number is filled from the caught exception; number 5 gets the message that a
                ' backup can be taken only from the server, and every other number is shown bare.
                If Err.Number = 5 Then
                    MsgBox("Data backup failed" & " " & "Backup can be taken only from server. ", MsgBoxStyle.Critical, gc_ApplicationName)
                    Exit Sub
                Else
                    MsgBox("errornumber" & Err.Number, MsgBoxStyle.Critical, gc_ApplicationName)
                End If
            End Try
        End Sub

        ''' <summary>
        ''' SQLEnterprise and Enterprise, whose data Backup takes from SQL Server, are refused here;
        ''' every other edition goes to the Access restore.
        ''' </summary>
        Public Sub Restore()
            Try
                If lg_Edition = GALBETIA_PRODUCT.Edition.SQLEnterprise Or lg_Edition = GALBETIA_PRODUCT.Edition.Enterprise Then
                    MsgBox("Restore option is not available in current edition." & vbNewLine & "Kindly Contact Administrator.", MsgBoxStyle.Critical, gc_ApplicationName)
                Else
                    wp_Restore_Access()
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
            End Try
        End Sub

        ''' <summary>
        ''' Returns Directory.Exists for the path; an empty or Nothing path gives False.
        ''' </summary>
        Private Function wp_CheckDirectory(ByVal FilePath As String) As Boolean             'FUNCTION CHECKS FOR DIRECTORY EXISTENCE
            Dim Result As Boolean
            Try
                'IF SPECIFIES FILE DOES NOT EXIST IT RETURNS FALSE ELSE IT RETURNS TRUE
                Result = System.IO.Directory.Exists(FilePath)

                If Result = False Then
                    Return False
                End If
                Return True
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
            End Try
        End Function

        Private Function wp_CheckValidFileName(ByVal OldFileName As String, ByRef NewFileName As String) As String
            Dim ls_OldStr As String
            ls_OldStr = ""
            Try
                OldFileName.Replace("&", " ")
                OldFileName.Replace("/", " ")
                OldFileName.Replace("*", " ")
                OldFileName.Replace(".", " ")
                OldFileName.Replace("(", " ")
                OldFileName.Replace(")", " ")
                OldFileName.Replace("@", " ")
                OldFileName.Replace("$", " ")
                NewFileName = OldFileName
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
            End Try
            Return ls_OldStr
        End Function

    End Class
    Partial Public Class Attachment
        Private ws_AttachmentPath As String
        Private wb_IsEnable As Boolean

        Public ReadOnly Property IsEnable As Boolean
            Get
                Return wb_IsEnable
            End Get
        End Property

        Public ReadOnly Property Path As String
            Get
                Return ws_AttachmentPath
            End Get
        End Property
        ''' <summary>
        ''' Loads the attachment settings only for licences and editions that allow them; otherwise
        ''' it disables the feature without reading the database.
        ''' </summary>
        Public Sub New()
            Dim ls_sql As String
            Try
                ' Not applies to the comparison alone, so the settings are read only for a licence
                ' other than Free on the SQLEnterprise edition; every other case gets an empty
                ' path and IsEnable False.
                If Not lg_LicenseType = GALBETIA_PRODUCT.LicenseType.Free And lg_Edition = GALBETIA_PRODUCT.Edition.SQLEnterprise Then
                    Dim dtb_Check As New DataTable
                    ls_sql = "SELECT sscText1,sscYesNo1 FROM SystemSettingsChild WHERE sscID = " & System_Settings_Child_ID.DMS
                    dtb_Check = clsDataStore.Access.FillStatement(ls_sql)
                    ' A null path becomes empty and a null flag False, so the other methods never
                    ' meet DBNull.
                    If IsDBNull(dtb_Check.Rows(0).Item("sscText1")) Then
                        ws_AttachmentPath = ""
                    Else
                        ws_AttachmentPath = dtb_Check.Rows(0).Item("sscText1")
                    End If
                    If IsDBNull(dtb_Check.Rows(0).Item("sscYesNo1")) Then
                        wb_IsEnable = False
                    Else
                        wb_IsEnable = dtb_Check.Rows(0).Item("sscYesNo1")
                    End If
                Else
                    ws_AttachmentPath = ""
                    wb_IsEnable = False
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
            End Try
        End Sub

        ''' <summary>
        ''' Copies the stored file into a per-enquiry folder under C:\Temp and opens that copy.
        ''' </summary>
        Public Sub ViewFile(ByVal ModuleName As eAttachmentModule, ByVal ID As Long, ByVal FileName As String)
            Dim ls_FilePath As String = ""
            Try
                ' Only Lead builds a path; for any other module the path stays empty, File.Exists
                ' is False, and the moved-or-deleted message is shown.
                Select Case ModuleName
                    Case eAttachmentModule.Lead
                        ls_FilePath = ws_AttachmentPath & "\QT_DMS\Enquiry\" & ID & "\" & FileName
                    Case Else

                End Select
                If Not System.IO.File.Exists(ls_FilePath) Then
                    MsgBox("Please check the file path. File is moved or deleted.", MsgBoxStyle.Information, gc_ApplicationName)
                    Exit Sub
                End If
                'here create a Dir path too show  file
                If Not System.IO.Directory.Exists("C:\Temp\QT_DMS\Enquiry\" & ID) Then
                    ' The Replace turns each "\" into the platform's directory separator; on
                    ' Windows the path is unchanged.
                    System.IO.Directory.CreateDirectory(("C:\Temp\QT_DMS\Enquiry\" & ID).Replace("\"c, IO.Path.DirectorySeparatorChar))
                End If
                ' The local copy in C:\Temp\QT_DMS\Enquiry\<ID> is kept per enquiry, as the stored
                ' file is, so a file of the same name in another enquiry is not taken for it. When one
                ' exists it is opened as is, and the stored file is not copied again.
                If System.IO.File.Exists("C:\Temp\QT_DMS\Enquiry\" & ID & "\" & FileName) Then
                    ' Process.Start with a file path opens it with the program associated with its
                    ' type.
                    Process.Start("C:\Temp\QT_DMS\Enquiry\" & ID & "\" & FileName)
                Else
                    System.IO.File.Copy(ls_FilePath, "C:\Temp\QT_DMS\Enquiry\" & ID & "\" & FileName)
                    Process.Start("C:\Temp\QT_DMS\Enquiry\" & ID & "\" & FileName)
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
            End Try
        End Sub

        ''' <summary>
        ''' Copies a chosen file into the enquiry's folder under the attachment root, creating that
        ''' folder when needed.
        ''' </summary>
        Public Sub AddFile(ByVal SourceFile_FullName As String, ByVal ModuleName As eAttachmentModule, ByVal ID As Long)
            Dim lv_ArraySplit As String()
            Dim ls_Target As String = ""
            Dim li As Integer
            Dim ls_File As String
            Dim ls_Source As String
            Dim ls_FolderPath As String = ""
            ' The file name is the text after the last "\": "D:\docs\quote.pdf" gives "quote.pdf",
            ' and a string with no "\" is taken whole.
            lv_ArraySplit = Split(SourceFile_FullName, "\", , CompareMethod.Binary)
            li = lv_ArraySplit.GetUpperBound(0)
            ls_File = lv_ArraySplit(li)

            Try
                Select Case ModuleName
                    Case eAttachmentModule.Lead
                        ls_Target = ws_AttachmentPath & "\QT_DMS\Enquiry\" & ID & "\" & ls_File
                        ls_FolderPath = ws_AttachmentPath & "\QT_DMS\Enquiry\" & ID

                End Select

                ' The enquiry folder is created on the first file added for that ID.
                If wp_CheckDirectory(ls_FolderPath) = False Then
                    wp_CreateDirectory(ls_FolderPath)
                End If
                ls_Source = SourceFile_FullName
                ' File.Copy without the overwrite flag throws when the enquiry already holds a
                ' file of that name; the error box shows it and the stored file stays as it was.
                System.IO.File.Copy(ls_Source, ls_Target)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
            End Try

        End Sub

        ''' <summary>
        ''' Deletes the stored file if it is present and does nothing otherwise; there is no
        ''' handler, so an exception such as a locked file reaches the caller.
        ''' </summary>
        Public Sub DeleteFile(ByVal ModuleName As eAttachmentModule, ByVal ID As Long, ByVal FileName As String)
            Dim ls_FilePath As String = ""
            Select Case ModuleName
                Case eAttachmentModule.Lead
                    ls_FilePath = ws_AttachmentPath & "\QT_DMS\Enquiry\" & ID & "\" & FileName
                Case Else

            End Select
            If System.IO.File.Exists(ls_FilePath) Then
                System.IO.File.Delete(ls_FilePath)
            End If
        End Sub

        ''' <summary>
        ''' Directory.Delete without the recursive flag removes only an empty folder and throws
        ''' otherwise, so the enquiry's files have to be deleted first; with no handler here the
        ''' exception reaches the caller.
        ''' </summary>
        Public Sub DeleteFolder(ByVal ModuleName As eAttachmentModule, ByVal ID As Long)
            Dim ls_FilePath As String = ""

            Select Case ModuleName
                Case eAttachmentModule.Lead
                    ls_FilePath = ws_AttachmentPath & "\QT_DMS\Enquiry\" & ID
                Case Else

            End Select
            If wp_CheckDirectory(ls_FilePath) Then
                System.IO.Directory.Delete(ls_FilePath)
            End If
        End Sub

        ''' <summary>
        ''' Requires QT_DMS to exist under FolderPath, then runs the check steps in order and stops
        ''' at the first that returns False; True means every step passed. An exception shows its
        ''' message and the function returns False, its default.
        ''' </summary>
        Public Function Verify(ByVal FolderPath As String) As Boolean
            Dim Temp As Boolean
            Try
                If Not System.IO.Directory.Exists(FolderPath & "\QT_DMS") Then
                    Return False
                End If
                ' wf_CreateDirectory_DMS comes before the write because the marker file lives in
                ' QT_DMS\DMSTemp, and the StreamWriter does not create folders.
                Temp = wf_CreateDirectory_DMS(FolderPath)
                If Temp = False Then
                    Return False
                End If
                Temp = wf_MkNotePadFile_DMS(FolderPath)
                If Temp = False Then
                    Return False
                End If
                Temp = wf_VerifyNotepadContent_DMS(FolderPath)
                If Temp = False Then
                    Return False
                End If
                Temp = wf_DelNotePadFile_DMS(FolderPath)
                If Temp = False Then
                    Return False
                End If
                Temp = wf_DeleteDirectory_DMS(FolderPath)
                If Temp = False Then
                    Return False
                End If
                Return True
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
            End Try
        End Function

        Private Function wp_CheckDirectory(ByVal FilePath As String) As Boolean             'FUNCTION CHECKS FOR DIRECTORY EXISTENCE
            Dim Result As Boolean
            Try
                'IF SPECIFIES FILE DOES NOT EXIST IT RETURNS FALSE ELSE IT RETURNS TRUE
                Result = System.IO.Directory.Exists(FilePath)

                If Result = False Then
                    Return False
                End If
                Return True
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
            End Try
        End Function

        ''' <summary>
        ''' Appends the marker line "ST DMS" to QT.txt in DMSTemp; returns False with a message when
        ''' the file cannot be written.
        ''' </summary>
        Private Function wf_MkNotePadFile_DMS(ByVal FolderPath As String) As Boolean
            Dim objWriter As System.IO.StreamWriter
            Dim ls_Path As String
            Try
                ls_Path = FolderPath & "\QT_DMS\DMSTemp\QT.txt"
                If ls_Path = "" Then
                    Return False
                End If
                objWriter = New System.IO.StreamWriter(ls_Path, True)
                objWriter.WriteLine("ST DMS")
                objWriter.Close()
                Return True
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Has no declared return type, so it returns Object; Verify assigns that to a Boolean,
        ''' which turns it back into True or False. Only the first line is compared, case included.
        ''' </summary>
        Private Function wf_VerifyNotepadContent_DMS(ByVal FolderPath As String)
            Dim Fso As System.IO.StreamReader
            Dim ls_FileContent As String = ""
            Dim ls_FilePath As String

            Try
                Dim line As String
                ls_FilePath = FolderPath & "\QT_DMS\DMSTemp\QT.txt"
                Fso = System.IO.File.OpenText(ls_FilePath)

                line = Fso.ReadLine()
                If line = "ST DMS" Then
                    Fso.Dispose()
                    Return True
                End If
                Fso.Dispose()
                MsgBox("File not found", MsgBoxStyle.Critical, gc_ApplicationName)
                Return False
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
                Return False
            Finally
                Fso = Nothing
            End Try
        End Function

        ''' <summary>
        ''' File.Delete does not throw for a file that is already gone, so this returns True then
        ''' too; it does throw when the folder itself is missing, giving False.
        ''' </summary>
        Private Function wf_DelNotePadFile_DMS(ByVal FolderPath As String)
            Try
                Dim ls_Path As String
                ls_Path = FolderPath & "\QT_DMS\DMSTemp\QT.txt"
                System.IO.File.Delete(ls_Path)
                Return True
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Lead is the only module, and each path builder in this class has a Lead branch only.
        ''' </summary>
        Public Enum eAttachmentModule As Long
            Lead = 1
        End Enum

    End Class

    Partial Public Class Attachment_S
        Private ws_Url As String
        Private ws_UserID As String
        ''' <summary>
        ''' Decrypted FTP password, empty when the stored text is null or empty. Verify overwrites
        ''' this field and the two above it with the values under test.
        ''' </summary>
        Private ws_Password As String
        Private wb_IsEnable As Boolean
        Public ReadOnly Property IsEnable As Boolean
            Get
                Return wb_IsEnable
            End Get
        End Property


        ''' <summary>
        ''' Unlike Attachment, loading here does not depend on licence or edition; an error, a
        ''' missing row included, only shows a message and leaves the fields at Nothing and False.
        ''' </summary>
        Public Sub New()
            Dim ls_sql As String
            Try
                Dim ds_AttachmentInfo As New DataTable
                ls_sql = "SELECT sscText1,sscText2,sscText3,sscYesNo1 FROM SystemSettingsChild WHERE sscID = " & System_Settings_Child_ID.DMS_FTP
                ds_AttachmentInfo = clsDataStore.Access.FillStatement(ls_sql)
                If IsDBNull(ds_AttachmentInfo.Rows(0).Item("sscText1")) Then
                    ws_Url = ""
                Else
                    ws_Url = ds_AttachmentInfo.Rows(0).Item("sscText1")
                End If
                If IsDBNull(ds_AttachmentInfo.Rows(0).Item("sscText2")) Then
                    ws_UserID = ""
                Else
                    ws_UserID = ds_AttachmentInfo.Rows(0).Item("sscText2")
                End If
                If IsDBNull(ds_AttachmentInfo.Rows(0).Item("sscText3")) Then
                    ws_Password = ""
                Else
                    If ds_AttachmentInfo.Rows(0).Item("sscText3") = "" Then
                        ws_Password = ""
                    Else
                        ws_Password = ClsEncryptDecrypt.Decrypt(ds_AttachmentInfo.Rows(0).Item("sscText3"))
                    End If
                End If
                If IsDBNull(ds_AttachmentInfo.Rows(0).Item("sscYesNo1")) Then
                    wb_IsEnable = False
                Else
                    wb_IsEnable = ds_AttachmentInfo.Rows(0).Item("sscYesNo1")
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
            End Try
        End Sub

        ''' <summary>
        ''' Uploads a local file to the enquiry's folder on the FTP server, creating QT_DMS/Enquiry
        ''' and then the ID folder as needed.
        ''' </summary>
        Public Sub AddFile(ByVal FileFullName As String, ByVal ModuleName As eAttachmentModule, ByVal ID As Long)
            Dim ls_File_Name As String
            Dim objFile As System.IO.Stream = Nothing
            Dim fsFile As System.IO.FileStream = Nothing
            'null Initialization defined here.
            Dim objWebRequestFtp As System.Net.FtpWebRequest
            Dim objWebResponeFtp As System.Net.FtpWebResponse = Nothing
            Dim ls_FTPFolderPath As String = String.Empty
            Dim li As Integer

            Dim lby() As Byte
            'byte Initialization defined here.

            Try
                Select Case ModuleName
                    Case eAttachmentModule.Lead
                        ls_FTPFolderPath = ws_Url & "/" & "QT_DMS/Enquiry"
                End Select
                ' The folders are made one level at a time: QT_DMS/Enquiry first when it is
                ' missing, then the ID folder inside it.
                If Not wf_CheckDirectoryOnFTP(ls_FTPFolderPath) = True Then
                    objWebRequestFtp = System.Net.WebRequest.Create(ls_FTPFolderPath)
                    objWebRequestFtp.Method = System.Net.WebRequestMethods.Ftp.MakeDirectory
                    objWebRequestFtp.Credentials = New System.Net.NetworkCredential(ws_UserID, ws_Password)
                    objWebResponeFtp = CType(objWebRequestFtp.GetResponse(), System.Net.FtpWebResponse)
                End If
                Select Case ModuleName
                    Case eAttachmentModule.Lead
                        ls_FTPFolderPath = ws_Url & "/" & "QT_DMS/Enquiry/" & ID
                End Select
                If Not wf_CheckDirectoryOnFTP(ls_FTPFolderPath) = True Then
                    objWebRequestFtp = System.Net.WebRequest.Create(ls_FTPFolderPath)
                    objWebRequestFtp.Method = System.Net.WebRequestMethods.Ftp.MakeDirectory
                    objWebRequestFtp.Credentials = New System.Net.NetworkCredential(ws_UserID, ws_Password)
                    objWebResponeFtp = CType(objWebRequestFtp.GetResponse(), System.Net.FtpWebResponse)
                End If

                ' The remote name is the local file name without its folder, so a second file of
                ' the same name in the same enquiry meets the first on the server, which decides
                ' the outcome.
                objWebRequestFtp = System.Net.WebRequest.Create(ls_FTPFolderPath & "/" & System.IO.Path.GetFileName(FileFullName))
                objWebRequestFtp.Method = System.Net.WebRequestMethods.Ftp.UploadFile
                objWebRequestFtp.Credentials = New System.Net.NetworkCredential(ws_UserID, ws_Password)
                ' Setting Proxy to Nothing makes the request go straight to the FTP server instead
                ' of through any system proxy.
                objWebRequestFtp.Proxy = Nothing
                objFile = objWebRequestFtp.GetRequestStream()
                'assign the Requestsatream to Filesteam
                ls_File_Name = FileFullName
                fsFile = System.IO.File.Open(ls_File_Name, System.IO.FileMode.Open)
                ' New Byte(1024) has indices 0 to 1024, a 1025-byte buffer; a 3000-byte file goes
                ' out as reads of 1025, 1025 and 950 bytes, and a read of 0 then ends the loop.
                lby = New Byte(1024) {}
                'Take a buffer of 1kb and read bytes in it.
                While True
                    'reading the file
                    li = fsFile.Read(lby, 0, lby.Length)
                    If li = 0 Then Exit While
                    'if read value in the buffer is 0 then Exit Loop
                    objFile.Write(lby, 0, li)
                    'Write the data in Buffer to the object file.
                End While
                ' Closing the request stream completes the upload; only then does GetResponse
                ' return the server's reply, throwing a WebException if the upload was refused.
                objFile.Close()
                'CLose the Object file.
                objWebResponeFtp = objWebRequestFtp.GetResponse()
            Catch ex As System.UriFormatException
                ' A UriFormatException, from a malformed ws_Url, is passed on without a message;
                ' IO and web failures show a message and are passed on too, so callers have to
                ' handle all three.
                Throw ex
                'catch formate exception.
            Catch ex As System.IO.IOException
                MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
                Throw ex
                'catch Stream related exception.
            Catch ex As System.Net.WebException
                MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
                Throw ex
                'Catch the Variouse types of webException.
            Finally
                ' Runs on success and failure alike, closing whichever of the response, the local
                ' file and the request stream were opened.
                If Not (objWebResponeFtp Is Nothing) Then
                    objWebResponeFtp.Close()
                End If
                If Not (fsFile Is Nothing) Then
                    fsFile.Close()
                End If
                If Not (objFile Is Nothing) Then
                    objFile.Close()
                End If
            End Try
        End Sub

        ''' <summary>
        ''' Deletes the remote file only when a listing of its path succeeds; any error, a refused
        ''' delete included, is rethrown to the caller.
        ''' </summary>
        Public Sub DeleteFile(ByVal FileName As String, ByVal ModuleName As eAttachmentModule, ByVal ID As Long)
            Dim objWebRespone As System.Net.FtpWebResponse = Nothing
            Dim ls_FolderPath As String = String.Empty
            Try
                Select Case ModuleName
                    Case eAttachmentModule.Lead
                        ls_FolderPath = ws_Url & "/" & "QT_DMS/Enquiry/" & ID
                End Select


                If wf_CheckDirectoryOnFTPDel(ls_FolderPath & "/" & FileName) Then
                    Dim objWebRequest As System.Net.FtpWebRequest
                    objWebRequest = System.Net.WebRequest.Create(ls_FolderPath & "/" & FileName)
                    objWebRequest.Method = System.Net.WebRequestMethods.Ftp.DeleteFile
                    objWebRequest.Credentials = New System.Net.NetworkCredential(ws_UserID, ws_Password)
                    objWebRespone = objWebRequest.GetResponse()
                    objWebRequest = Nothing
                End If

            Catch ex As Exception
                Throw ex
            Finally
                If Not (objWebRespone Is Nothing) Then
                    objWebRespone.Close()
                End If
            End Try
        End Sub
        ''' <summary>
        ''' Removes the enquiry folder on the server when it can be listed; there is no handler, so
        ''' a refusal from the server reaches the caller as a WebException.
        ''' </summary>
        Public Sub DeleteFolder(ByVal ModuleName As eAttachmentModule, ByVal ID As Long)
            Dim objWebRespone As System.Net.FtpWebResponse = Nothing
            Dim ls_FolderPath As String = String.Empty
            Select Case ModuleName
                Case eAttachmentModule.Lead
                    ls_FolderPath = ws_Url & "/" & "QT_DMS/Enquiry/" & ID
            End Select

            If wf_CheckDirectoryOnFTP(ls_FolderPath) Then
                Dim objWebRequest As System.Net.FtpWebRequest
                objWebRequest = System.Net.WebRequest.Create(ls_FolderPath)
                objWebRequest.Method = System.Net.WebRequestMethods.Ftp.RemoveDirectory
                objWebRequest.Credentials = New System.Net.NetworkCredential(ws_UserID, ws_Password)
                objWebRespone = objWebRequest.GetResponse()
            End If
        End Sub
        ''' <summary>
        ''' Opens the local copy in C:\Temp\QT_DMS\Enquiry\&lt;ID&gt; when one with that name exists;
        ''' otherwise the file is downloaded first. An existing local copy is never refreshed from the
        ''' server.
        ''' </summary>
        Public Sub ViewFile(ByVal FileName As String, ByVal ModuleName As eAttachmentModule, ByVal ID As Long)

            Try
                Dim ls_FilePath As String = "C:\Temp\QT_DMS\Enquiry\" & ID & "\" & FileName
                If System.IO.File.Exists(ls_FilePath) Then
                    Process.Start(ls_FilePath)
                Else
                    wp_Download_File_From_FTP(FileName, ModuleName, ID)
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
            End Try
        End Sub

        ''' <summary>
        ''' Fetches one attachment into C:\Temp\QT_DMS\Enquiry\&lt;ID&gt; and opens it; web, IO and
        ''' URL errors are rethrown to ViewFile, which shows them.
        ''' </summary>
        Private Sub wp_Download_File_From_FTP(ByVal ViewFileName As String, ByVal ModuleName As eAttachmentModule, ByVal ID As Long)
            Dim fsFtpServerStream As System.IO.FileStream
            Dim ls_ServerPath As String
            Dim ls_UserID As String
            Dim ls_Password As String
            Dim ObjStreamReader As System.IO.StreamReader
            Dim objResponseStream As System.IO.Stream = Nothing
            Dim lfsFtp As System.IO.FileStream
            lfsFtp = Nothing
            ObjStreamReader = Nothing
            Dim lby(1024) As Byte
            Dim reading_SizeStream As Integer
            'take some initialization
            Try
                ls_ServerPath = ws_Url
                ls_UserID = ws_UserID
                ls_Password = ws_Password

                ' The three settings are compared with the text "Not Defined"; when any of them
                ' equals it, nothing is fetched and the user is asked to check the settings.
                If ls_UserID <> "Not Defined" And ls_Password <> "Not Defined" And ls_ServerPath <> "Not Defined" Then
                    If Not System.IO.Directory.Exists("C:\Temp\QT_DMS\Enquiry\" & ID) Then
                        System.IO.Directory.CreateDirectory(("C:\Temp\QT_DMS\Enquiry\" & ID).Replace("\"c, IO.Path.DirectorySeparatorChar))
                    End If

                    ' A local copy that appeared after ViewFile's own check is opened instead of
                    ' being downloaded again.
                    If System.IO.File.Exists("C:\Temp\QT_DMS\Enquiry\" & ID & "\" & ViewFileName) Then
                        Process.Start("C:\Temp\QT_DMS\Enquiry\" & ID & "\" & ViewFileName)
                    Else
                        Select Case ModuleName
                            Case eAttachmentModule.Lead
                                ls_ServerPath = ls_ServerPath & "/" & "QT_DMS/Enquiry" & "/" & ID & "/" & ViewFileName
                        End Select
                        Dim objFtpWebRequst As System.Net.FtpWebRequest
                        ' Method is left at its default, which for FtpWebRequest is DownloadFile,
                        ' so GetResponse starts the download.
                        objFtpWebRequst = System.Net.WebRequest.Create(ls_ServerPath)
                        objFtpWebRequst.Credentials = New System.Net.NetworkCredential(ls_UserID, ls_Password)

                        Dim objFtpWebRespons As System.Net.FtpWebResponse
                        objFtpWebRespons = objFtpWebRequst.GetResponse()

                        objResponseStream = objFtpWebRespons.GetResponseStream()
                        ' File.Create would overwrite, but this branch runs only when no local
                        ' copy exists; the copy loop reads up to 1025 bytes at a time, as in
                        ' AddFile.
                        fsFtpServerStream = System.IO.File.Create("C:\Temp\QT_DMS\Enquiry\" & ID & "\" & ViewFileName)
                        While True
                            reading_SizeStream = objResponseStream.Read(lby, 0, lby.Length)
                            If reading_SizeStream = 0 Then
                                Exit While
                            End If
                            fsFtpServerStream.Write(lby, 0, reading_SizeStream)
                        End While
                        fsFtpServerStream.Flush()
                        fsFtpServerStream.Close()
                        ' The file is flushed and closed before Process.Start, so the opening
                        ' program sees its complete content.
                        Process.Start("C:\Temp\QT_DMS\Enquiry\" & ID & "\" & ViewFileName)
                    End If
                Else
                    MsgBox("Please verify the settings for" & vbNewLine & " - UserID" & vbNewLine & " - Password" & vbNewLine & " - Download Path", MsgBoxStyle.Information, gc_ApplicationName)
                End If
            Catch ex As System.UriFormatException
                Throw ex
            Catch ex As System.Net.WebException
                Throw ex


            Catch ex As System.IO.IOException
                Throw ex
            Finally
                'Close file stream
                If Not (ObjStreamReader Is Nothing) Then
                    ObjStreamReader.Close()
                ElseIf Not (objResponseStream Is Nothing) Then
                    objResponseStream.Close()
                End If
                If Not (fsFtpServerStream Is Nothing) Then
                    fsFtpServerStream.Close()
                End If
            End Try
        End Sub



        ''' <summary>
        ''' Tests the given FTP settings end to end and keeps them: the three fields are overwritten
        ''' first, so later calls on this instance use the tested values whether or not they pass.
        ''' </summary>
        Public Function Verify(ByVal Url As String, ByVal UserID As String, ByVal Password As String) As Boolean
            Try
                ws_Url = Url
                ws_UserID = UserID
                ws_Password = Password
                'First Chaeck Root Directory Exist on Server if not then this function notify user to contact administrator
                If Not wf_CheckDirectoryOnFTP(Url & "/QT_DMS") Then
                    Return False
                Else
                    Dim ls_Filename As String
                    ' The round trip writes a local QT.txt, uploads it to QT_DMS/DMSTemp,
                    ' downloads it back into the local QT_DMS folder, then deletes the remote file
                    ' and DMSTemp and finally the local file and folder. The FTP steps rethrow
                    ' their errors, so a failure lands in the Catch below, shows a message, and
                    ' the function returns False, its default.
                    wp_CreateDirectory_FTP(("C:\temp\QT_DMS"))
                    wp_MkNotePadFile_FTP()
                    ls_Filename = System.IO.Path.GetFileName("C:\temp\QT_DMS\QuotationTracker.txt")
                    wp_Upload_File_On_FTP(ls_Filename)
                    wp_DwnldFileFrmFTP(("QT.txt"))
                    wp_DeleteFileFrom_FTP(("QT.txt"))
                    wp_DeleteDirectoryFrom_FTP()
                    System.IO.File.Delete("C:\temp\QT_DMS\QT.txt")
                    wp_DeleteDirectory_FTP(("C:\temp\QT_DMS"))

                    Return True
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
            End Try
        End Function

        ''' <summary>
        ''' Appends "ST DMS" to C:\temp\QT_DMS\QT.txt, the local file the upload step sends; when
        ''' the folder is missing the writer throws and only a message is shown.
        ''' </summary>
        Private Sub wp_MkNotePadFile_FTP()
            Try
                Dim objWriter As System.IO.StreamWriter
                Dim ls_Path As String
                Dim ls_FolderPath As String
                ls_FolderPath = "C:\temp\QT_DMS"
                ls_Path = ls_FolderPath + "\QT.txt"

                If ls_Path = "" Then
                    Exit Sub
                End If
                objWriter = New System.IO.StreamWriter(ls_Path, True)

                objWriter.WriteLine("ST DMS")
                objWriter.Close()

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
            End Try
        End Sub

        ''' <summary>
        ''' Makes QT_DMS/DMSTemp on the server when it is missing, then uploads
        ''' C:\temp\QT_DMS\QT.txt to it as QT.txt, with the same buffered copy, closing order and
        ''' rethrow rules as AddFile.
        ''' </summary>
        Private Sub wp_Upload_File_On_FTP(ByVal FileName As String)
            Dim ls_FtpPathToUpload_File As String
            Dim ls_DownLoadPath As String
            Dim ls_File_Name As String
            Dim ls_Password As String
            Dim ls_UserNess As String
            Dim objFile As System.IO.Stream = Nothing
            Dim fsFile As System.IO.FileStream = Nothing
            'null Initialization defined here.
            Dim objWebRequestFtp As System.Net.FtpWebRequest
            Dim objWebResponeFtp As System.Net.FtpWebResponse = Nothing
            Dim ls_FTPFolderPath As String = String.Empty
            Dim li As Integer

            Dim lby() As Byte
            'byte Initialization defined here.

            Try
                ls_Password = ws_Password
                ls_UserNess = ws_UserID
                ls_DownLoadPath = ws_Url
                ' When any setting equals "Not Defined", nothing is uploaded and the user is asked
                ' to check the settings.
                If ls_UserNess <> "Not Defined" And ls_Password <> "Not Defined" And ls_DownLoadPath <> "Not Defined" Then
                    ls_FTPFolderPath = ls_DownLoadPath & "/" & "QT_DMS/" & "DMSTemp"
                    If Not wf_CheckDirectoryOnFTP(ls_FTPFolderPath) Then
                        objWebRequestFtp = System.Net.WebRequest.Create(ls_FTPFolderPath)
                        objWebRequestFtp.Method = System.Net.WebRequestMethods.Ftp.MakeDirectory
                        objWebRequestFtp.Credentials = New System.Net.NetworkCredential(ls_UserNess, ls_Password)
                        objWebResponeFtp = CType(objWebRequestFtp.GetResponse(), System.Net.FtpWebResponse)
                    End If

                    'Uploading File On FTP

                    objWebRequestFtp = System.Net.WebRequest.Create(ls_FTPFolderPath & "/QT.txt")
                    objWebRequestFtp.Method = System.Net.WebRequestMethods.Ftp.UploadFile
                    objWebRequestFtp.Credentials = New System.Net.NetworkCredential(ls_UserNess, ls_Password)
                    objWebRequestFtp.Proxy = Nothing
                    objFile = objWebRequestFtp.GetRequestStream()
                    'assign the Requestsatream to Filesteam
                    ls_File_Name = "C:\temp\QT_DMS\" + "QT.txt"
                    fsFile = System.IO.File.Open(ls_File_Name, System.IO.FileMode.Open)

                    lby = New Byte(1024) {}
                    'Take a buffer of 1kb and read bytes in it.
                    While True
                        'reading the file
                        li = fsFile.Read(lby, 0, lby.Length)
                        If li = 0 Then Exit While
                        'if read value in the buffer is 0 then Exit Loop
                        objFile.Write(lby, 0, li)
                        'Write the data in Buffer to the object file.
                    End While
                    objFile.Close()
                    'CLose the Object file.
                    objWebResponeFtp = objWebRequestFtp.GetResponse()
                Else

                    MsgBox("Please verify the settings for" & vbNewLine & " - UserID" & vbNewLine & " - Password" & vbNewLine & " - Upload Path", MsgBoxStyle.Information, gc_ApplicationName)
                End If
            Catch ex As System.UriFormatException
                Throw ex
                'catch formate exception.
            Catch ex As System.IO.IOException
                MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
                Throw ex
                'catch Stream related exception.
            Catch ex As System.Net.WebException
                MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
                Throw ex
                'Catch the Variouse types of webException.
            Finally
                If Not (objWebResponeFtp Is Nothing) Then
                    objWebResponeFtp.Close()
                End If
                If Not (fsFile Is Nothing) Then
                    fsFile.Close()
                End If
                If Not (objFile Is Nothing) Then
                    objFile.Close()
                End If
            End Try
        End Sub

        ''' <summary>
        ''' Fetches DMSTemp/&lt;name&gt; from the server into C:\Temp\QT_DMS, creating that folder
        ''' when needed; on Windows, where paths ignore case, this is the same folder as
        ''' C:\temp\QT_DMS, so the download overwrites the QT.txt that was uploaded.
        ''' </summary>
        Private Sub wp_DwnldFileFrmFTP(ByVal ls_ViewFileName As String)
            Dim fsFtpServerStream As System.IO.FileStream
            Dim ls_ServerPath As String
            Dim ls_UserID As String
            Dim ls_Password As String
            Dim ObjStreamReader As System.IO.StreamReader
            Dim objResponseStream As System.IO.Stream = Nothing
            Dim lfsFtp As System.IO.FileStream
            lfsFtp = Nothing
            ObjStreamReader = Nothing
            Dim lby(1024) As Byte
            Dim reading_SizeStream As Integer
            'take some initialization
            Try
                ls_UserID = ws_UserID
                ls_Password = ws_Password
                ls_ServerPath = ws_Url

                If ls_UserID <> "Not Defined" And ls_Password <> "Not Defined" And ls_ServerPath <> "Not Defined" Then
                    If Not System.IO.Directory.Exists("C:\Temp\QT_DMS") Then
                        System.IO.Directory.CreateDirectory("C:\Temp\QT_DMS".Replace("\"c, IO.Path.DirectorySeparatorChar))
                    End If
                    Dim objFtpWebRequst As System.Net.FtpWebRequest
                    objFtpWebRequst = System.Net.WebRequest.Create(ls_ServerPath & "/" & "QT_DMS/" & "DMSTemp" & "/" & ls_ViewFileName)
                    objFtpWebRequst.Credentials = New System.Net.NetworkCredential(ls_UserID, ls_Password)

                    Dim objFtpWebRespons As System.Net.FtpWebResponse
                    objFtpWebRespons = objFtpWebRequst.GetResponse()

                    objResponseStream = objFtpWebRespons.GetResponseStream()
                    fsFtpServerStream = System.IO.File.Create("C:\Temp\QT_DMS\" & ls_ViewFileName)
                    While True
                        reading_SizeStream = objResponseStream.Read(lby, 0, lby.Length)
                        If reading_SizeStream = 0 Then
                            Exit While
                        End If
                        fsFtpServerStream.Write(lby, 0, reading_SizeStream)
                    End While
                    fsFtpServerStream.Flush()
                    fsFtpServerStream.Close()

                Else
                    MsgBox("Please verify the settings for" & vbNewLine & " - UserID" & vbNewLine & " - Password" & vbNewLine & " - Download Path", MsgBoxStyle.Information, gc_ApplicationName)
                End If
            Catch ex As System.UriFormatException
                Throw ex
            Catch ex As System.Net.WebException
                Throw ex
            Catch ex As System.IO.IOException
                Throw ex
            Finally
                'Close file stream
                If Not (ObjStreamReader Is Nothing) Then
                    ObjStreamReader.Close()
                ElseIf Not (objResponseStream Is Nothing) Then
                    objResponseStream.Close()
                End If
                If Not (fsFtpServerStream Is Nothing) Then
                    fsFtpServerStream.Close()
                End If
            End Try
        End Sub

        ''' <summary>
        ''' Removes DMSTemp/&lt;name&gt; on the server when a listing of that path succeeds; errors
        ''' are rethrown to the caller.
        ''' </summary>
        Private Sub wp_DeleteFileFrom_FTP(ByVal FileName As String)
            Dim objWebRespone As System.Net.FtpWebResponse = Nothing
            Dim ls_FolderPath As String
            Dim ls_Passwordre As String
            Dim ls_UserID As String
            Dim ls_Url As String
            ls_FolderPath = String.Empty
            Try
                ls_UserID = ws_UserID
                ls_Passwordre = ws_Password
                ls_Url = ws_Url
                ls_FolderPath = ls_Url & "/" & "QT_DMS/" & "DMSTemp"

                If wf_CheckDirectoryOnFTPDel(ls_FolderPath & "/" & FileName) Then
                    Dim objWebRequest As System.Net.FtpWebRequest
                    objWebRequest = System.Net.WebRequest.Create(ls_FolderPath & "/" & FileName)
                    objWebRequest.Method = System.Net.WebRequestMethods.Ftp.DeleteFile
                    objWebRequest.Credentials = New System.Net.NetworkCredential(ls_UserID, ls_Passwordre)
                    objWebRespone = objWebRequest.GetResponse()
                    objWebRequest = Nothing
                End If

            Catch ex As Exception
                Throw ex
            Finally
                If Not (objWebRespone Is Nothing) Then
                    objWebRespone.Close()
                End If
            End Try
        End Sub

        ''' <summary>
        ''' Removes DMSTemp on the server when it can be listed; the file inside has to go first,
        ''' which Verify does by calling wp_DeleteFileFrom_FTP before this.
        ''' </summary>
        Private Sub wp_DeleteDirectoryFrom_FTP()
            Dim objWebRespone As System.Net.FtpWebResponse = Nothing
            Dim ls_FolderPath As String
            Dim ls_Passwordre As String
            Dim ls_UserID As String
            Dim ls_Url As String
            ls_FolderPath = String.Empty
            Try
                ls_UserID = ws_UserID
                ls_Passwordre = ws_Password
                ls_Url = ws_Url
                ls_FolderPath = ls_Url & "/" & "QT_DMS/" & "DMSTemp"

                If wf_CheckDirectoryOnFTPDel(ls_FolderPath) Then
                    Dim objWebRequest As System.Net.FtpWebRequest
                    objWebRequest = System.Net.WebRequest.Create(ls_FolderPath)
                    objWebRequest.Method = System.Net.WebRequestMethods.Ftp.RemoveDirectory
                    objWebRequest.Credentials = New System.Net.NetworkCredential(ls_UserID, ls_Passwordre)
                    objWebRespone = objWebRequest.GetResponse()
                    objWebRequest = Nothing
                End If

            Catch ex As Exception
                Throw ex
            Finally
                If Not (objWebRespone Is Nothing) Then
                    objWebRespone.Close()
                End If
            End Try
        End Sub

        ''' <summary>
        ''' Treats a successful ListDirectory on the path as proof that it exists and any exception
        ''' as absence; it is used for files as well as folders, so a connection or login failure
        ''' also reads as missing.
        ''' </summary>
        Private Function wf_CheckDirectoryOnFTPDel(ByVal DirPath As String) As Boolean
            'There is No way With File System Object Function - DirectoryExist
            Dim fg_Exist As Boolean = True
            Dim ls_Password As String
            Dim ls_UserNess As String
            Dim objFtpWebresponse As System.Net.FtpWebResponse = Nothing
            Try
                ls_UserNess = ws_UserID
                ls_Password = ws_Password

                Dim objWebRequest As System.Net.FtpWebRequest
                objWebRequest = System.Net.WebRequest.Create(DirPath)
                objWebRequest.Credentials = New System.Net.NetworkCredential(ls_UserNess, ls_Password)
                objWebRequest.Method = System.Net.WebRequestMethods.Ftp.ListDirectory

                ' GetResponse throws a WebException for an FTP error reply; the Catch turns that
                ' into False, and the Finally closes any response that was obtained.
                objFtpWebresponse = objWebRequest.GetResponse()
            Catch ex As Exception
                fg_Exist = False
            Finally
                If Not (objFtpWebresponse Is Nothing) Then
                    objFtpWebresponse.Close()
                End If
            End Try
            Return fg_Exist
        End Function

        ''' <summary>
        ''' Uses the same rule as wf_CheckDirectoryOnFTPDel, but lists the folder itself: the trailing
        ''' "/" makes the request change into it, where a listing of the last segment as a name in the
        ''' parent is answered by some servers with an empty listing when the folder is missing. Any
        ''' exception reads as missing.
        ''' </summary>
        Private Function wf_CheckDirectoryOnFTP(ByVal DirPath As String) As Boolean
            'There is No way With File System Object Function - DirectoryExist
            Dim fg_Exist As Boolean = True
            Dim ls_Password As String
            Dim ls_UserNess As String
            Dim objFtpWebresponse As System.Net.FtpWebResponse = Nothing
            Try
                ls_UserNess = ws_UserID
                ls_Password = ws_Password

                Dim objWebRequest As System.Net.FtpWebRequest
                objWebRequest = System.Net.WebRequest.Create(DirPath & "/")
                objWebRequest.Credentials = New System.Net.NetworkCredential(ls_UserNess, ls_Password)
                objWebRequest.Method = System.Net.WebRequestMethods.Ftp.ListDirectory ' a listing: Mono sends PWD without changing to the path first
                objFtpWebresponse = objWebRequest.GetResponse()
            Catch ex As Exception
                ' A failed login or an unreachable server also gives False here, so AddFile then
                ' goes on to MakeDirectory, and that request fails with the real error.
                fg_Exist = False
            Finally
                If Not (objFtpWebresponse Is Nothing) Then
                    objFtpWebresponse.Close()
                End If
            End Try
            Return fg_Exist
        End Function

        Public Enum eAttachmentModule As Long
            Lead = 1
        End Enum
    End Class

    ''' <summary>
    ''' Generates numeric one-time codes from a cryptographic random source.
    ''' </summary>
    Public Class OTP
        ''' <summary>
        ''' Builds a number of Length digits, one random digit at a time, and returns it as a Long;
        ''' on failure the message is shown and 0 is returned.
        ''' </summary>
        Public Function GetOTP_Number(ByVal Length As Long) As Long
            Try
                Dim ll_OTP_Number As Long
                Dim objRandom As System.Security.Cryptography.RandomNumberGenerator
                Dim li As Integer
                ' A Length of 0 or less skips the loop and returns 0.
                For li = 0 To Length - 1
                    ' A new generator is created and disposed for each digit.
                    objRandom = System.Security.Cryptography.RandomNumberGenerator.Create()
                    If li = 0 Then
                        ' The first digit comes from 1 to 4 and the rest from 0 to 8, because
                        ' wf_NextNumber excludes MaxValue; a non-zero first digit keeps the result
                        ' at Length digits, so draws 3, 0, 7, 2 give 3, 30, 307 and then 3072.
                        ll_OTP_Number = wf_NextNumber(objRandom, 1, 5)
                    Else
                        ' The & joins the digits as text and the assignment converts the result
                        ' back to Long. A Length of 19 still fits, but 20 digits exceed Long's
                        ' 19-digit maximum, so the conversion throws OverflowException, the
                        ' message is shown and 0 is returned.
                        ll_OTP_Number = ll_OTP_Number & wf_NextNumber(objRandom, 0, 9)
                    End If
                    objRandom.Dispose()
                    objRandom = Nothing
                Next
                Return ll_OTP_Number
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, gc_ApplicationName)
            End Try
        End Function

        ''' <summary>
        ''' Returns a uniformly chosen integer from MinValue up to MaxValue - 1, by rejection
        ''' sampling on random 32-bit values.
        ''' </summary>
        Private Function wf_NextNumber(ByVal Generator As System.Security.Cryptography.RandomNumberGenerator, ByVal MinValue As Integer, ByVal MaxValue As Integer) As Integer
            Dim lby(3) As Byte
            ' ll_Range is MaxValue - MinValue, so MaxValue itself is never returned; equal bounds
            ' give 0, and the integer division below then throws DivideByZeroException.
            Dim ll_Range As Long = CLng(MaxValue) - MinValue
            ' ll_Limit is the largest multiple of ll_Range not above 4294967296, the count of
            ' 32-bit values: for range 9, 4294967296 \ 9 = 477218588, times 9 = 4294967292. Draws
            ' at or above it are redrawn, so each remainder 0 to 8 has exactly 477218588 chances;
            ' for range 4 the limit is 4294967296 and nothing is ever redrawn.
            Dim ll_Limit As Long = (4294967296L \ ll_Range) * ll_Range
            Dim ll_Value As Long
            Do
                Generator.GetBytes(lby)
                ' The four random bytes are read as an unsigned 32-bit value from 0 to 4294967295,
                ' held in a Long so the comparison with ll_Limit cannot overflow.
                ll_Value = BitConverter.ToUInt32(lby, 0)
            Loop While ll_Value >= ll_Limit
            ' The remainder picks the offset above MinValue: with MinValue 1 and range 4, a drawn
            ' value of 4294967294 leaves remainder 2 and returns 3.
            Return CInt(MinValue + (ll_Value Mod ll_Range))
        End Function

    End Class


End Class
