' Follow-ups, attachments, assigning, re-assigning, re-opening and closing leads, reminders.
Imports System.Data.SqlClient
Imports System.IO

''' <summary>
''' Tests drive the real screens the way a user would: Open shows a form under the main window,
''' Ui.Run shows it and returns the messages it showed as "caption|text" strings, an optional
''' handler fills any dialog that opens, and the database is then read to check the result.
''' </summary>
Public Class FollowUpTests

    ''' <summary>Writes a lead the way the lead screen does (Enquiry row); empID 0 leaves it unassigned.</summary>
    Private Shared Function NewLead(ByVal ps_Name As String, Optional ByVal pl_EmpID As Long = 1, Optional ByVal pl_Status As Long = 0) As Long
        ' The lead is dated ten days back and its time is stored as the text "10:30 AM". The
        ' status defaults to 0, the value re-opening writes. The re-open tests pass 2, the status
        ' that closing a lead as Lost writes.
        Return clsDataStore.Access.InsertStatement("INSERT INTO Enquiry (enqName, empID, tID, enqDate, enqTime, enqStatus_syscID) VALUES (@name, @emp, 0, @date, @time, @status)",
            {New SqlParameter("@name", ps_Name), New SqlParameter("@time", "10:30 AM"), New SqlParameter("@emp", pl_EmpID), New SqlParameter("@date", Today.AddDays(-10)), New SqlParameter("@status", pl_Status)})
    End Function

    ''' <summary>An active employee who may be given leads.</summary>
    Private Shared Function NewEmployee(ByVal ps_Name As String) As Long
        ' The single @on parameter fills both empIsActive and empAssignLeads, so the new employee
        ' is active and may be given leads.
        Return clsDataStore.Access.InsertStatement("INSERT INTO Employee (empName, empIsActive, empAssignLeads, profID) VALUES (@name, @on, @on, 1)",
            {New SqlParameter("@name", ps_Name), New SqlParameter("@on", True)})
    End Function

    Private Shared Function Value(ByVal ps_SQL As String, ByVal pl_ID As Long) As Object
        ' Every query passed in must name its one parameter @id.
        Return clsDataStore.Access.GetSingleValue(ps_SQL, {New SqlParameter("@id", pl_ID)})
    End Function

    Private Shared Function Unique(ByVal ps_Prefix As String) As String
        ' The result is the prefix, a space and the first 8 hex digits of a new GUID.
        Return ps_Prefix & " " & Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function

    ''' <summary>Opens a screen as the main menu does (scope set, MDI child of frmMain); the licence object is the
    ''' one the program's start makes.</summary>
    Private Shared Function Open(Of T As Form)(ByVal po_Form As T, Optional ByVal pl_Edition As Long = 3) As T
        ' The session is logged in and the edition is set before the licence object is made. That
        ' object is made only when none exists yet, so later calls reuse the first one.
        Session.Login()
        modLogin.lg_Edition = pl_Edition
        If og_License Is Nothing Then BasCommon.gf_SetLicenseObject()
        po_Form.MdiParent = BasCommon.ow_Main
        ' The form must have its MDI parent before Show. Ui.Run shows it and answers any message
        ' box with OK.
        Ui.Run(Sub() po_Form.Show(), DialogResult.OK)
        Return po_Form
    End Function

    ''' <summary>Makes the grid row holding the lead current, as a click on it does.</summary>
    Private Shared Function SelectRow(ByVal po_Grid As DataGridView, ByVal po_Column As Object, ByVal pl_ID As Long) As DataGridViewRow
        ' First throws when no row holds the ID, so a lead missing from the grid fails the test
        ' here. The DBNull check skips rows with an empty ID cell before CLng. The column may be
        ' given by name or by index.
        Dim lo_Row = po_Grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) Not IsDBNull(r.Cells(po_Column).Value) AndAlso CLng(r.Cells(po_Column).Value) = pl_ID)
        ' Setting CurrentCell makes the row current but does not raise CellClick. Tests that need
        ' the form's click handler call it with Invoke.
        po_Grid.CurrentCell = lo_Row.Cells(po_Column)
        Return lo_Row
    End Function

    Private Shared Function Grid(ByVal po_Form As Form, ByVal ps_Name As String) As DataGridView
        Return DirectCast(Member(po_Form, ps_Name), DataGridView)
    End Function

    ''' <summary>Presses a dialog's button once the dialog handler has returned (the button may show a message box).</summary>
    Private Shared Sub Later(ByVal po_Dialog As Form, ByVal ps_Button As String)
        ' BeginInvoke queues the click on the dialog's message loop, so it runs after the dialog
        ' handler has returned and any message box it opens can be answered.
        po_Dialog.BeginInvoke(New Action(Sub() Click(po_Dialog, ps_Button)))
    End Sub

    ''' <summary>Answers frmAssignDetails: picks the employee, types the reason, saves.</summary>
    Private Shared Function Assignee(ByVal pl_EmpID As Long, Optional ByVal ps_Reason As String = "") As Action(Of Form)
        ' The returned handler is passed to Ui.Run, which calls it with the frmAssignDetails
        ' dialog once that opens.
        Return Sub(dlg)
                   DirectCast(Member(dlg, "cboEmployee"), ComboBox).SelectedValue = CLng(pl_EmpID)
                   DirectCast(Member(dlg, "txtReason"), TextBox).Text = ps_Reason
                   Later(dlg, "btnSave")
               End Sub
    End Function

    <Fact>
    Public Sub FollowUp_RecordsAFollowUpAndTheNextOne()
        Dim ls_Name = Unique("Fup")
        Dim ll_ID = NewLead(ls_Name)
        Dim lo_Form = Open(New frmFollowUp With {.CallingFrm = "My"})
        Try
            SelectRow(Grid(lo_Form, "grdEnquiry"), "Lead No", ll_ID)
            ' The dialog handler fills the remarks and the next follow-up date, then saves through
            ' Later.
            Dim lo_Msgs = Ui.Run(Sub() Click(lo_Form, "btnFollowupAdd"), DialogResult.OK,
                   Sub(dlg)
                       DirectCast(Member(dlg, "txtFupRemarks"), TextBox).Text = ls_Name & " called"
                       DirectCast(Member(dlg, "dtpNextFupDate"), DateTimePicker).Value = Today.AddDays(3)
                       Later(dlg, "btnSave")
                   End Sub)
            ' Exactly one message, the save confirmation, may appear.
            Assert.Equal({"QuotationTracker|Followup Saved"}, lo_Msgs)
            Assert.Equal(ls_Name & " called", CStr(Value("SELECT fupRemarks FROM Followup WHERE enqID = @id", ll_ID)))
            ' The next follow-up date is stored on the Enquiry row and compared by date only.
            Assert.Equal(Today.AddDays(3), CDate(Value("SELECT enqNextFupDate FROM Enquiry WHERE enqID = @id", ll_ID)).Date)
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub FollowUpType_AddOpensTheParameterMasterOnFollowUpType_AndTheSavedTypeIsListedAndSaved()
        Dim ls_Type = Unique("Visit")
        Dim ll_ID = NewLead(Unique("FupType"))
        Dim lo_Form = Open(New frmFollowUp With {.CallingFrm = "My"}, 2)
        Try
            SelectRow(Grid(lo_Form, "grdEnquiry"), "Lead No", ll_ID)
            ' This first run presses the add-type button inside the follow-up dialog. The
            ' parameter master it opens is then filled and saved under the follow-up type parent.
            Ui.Run(Sub() Click(lo_Form, "btnFollowupAdd"), DialogResult.OK, Sub(dlg) Later(dlg, "btnAddFollowupType"))
            SaveInOpenedParameterMaster(eUsrParent.FollowupType, ls_Type)
            Dim lo_Names As New List(Of String)
            Ui.Run(Sub() Click(lo_Form, "btnFollowupAdd"), DialogResult.OK,
                   Sub(dlg)
                       ' The refresh reloads the type list from the database, so the type just
                       ' saved appears. If it were missing, IndexOf would give -1 and the Contains
                       ' assertion below would fail.
                       Click(dlg, "btnRefreshFollowupType")
                       Dim lo_Types = DirectCast(Member(dlg, "cboFupType"), ComboBox)
                       lo_Names.AddRange(lo_Types.Items.Cast(Of DataRowView)().Select(Function(r) CStr(r("usrcName"))))
                       lo_Types.SelectedIndex = lo_Names.IndexOf(ls_Type)
                       Later(dlg, "btnSave")
                   End Sub)
            Assert.Contains(ls_Type, lo_Names)
            ' The saved follow-up's type ID is joined back to usrChild to compare by name.
            Assert.Equal(ls_Type, CStr(Value("SELECT usrcName FROM usrChild INNER JOIN Followup ON fupType_usrcID = usrcID WHERE enqID = @id", ll_ID)))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub FollowUp_PickedLeadLoads_AndItsFollowUpIsEditedAndDeleted()
        Dim ls_A = Unique("FupA"), ls_B = Unique("FupB")
        Dim ll_A = NewLead(ls_A), ll_B = NewLead(ls_B)
        ' Only lead A gets a follow-up, so picking lead B afterwards must load a different lead.
        clsDataStore.Access.InsertStatement("INSERT INTO Followup (enqID, empID, fupDate, fupTime, fupRemarks, fupNextDate, fupNextTime) VALUES (@id, 1, @date, '10:30 AM', 'called', @date, '11:00 AM')",
            {New SqlParameter("@id", ll_A), New SqlParameter("@date", Today.AddDays(-2))})
        Dim lo_Form = Open(New frmFollowUp With {.CallingFrm = "My"}, 2)
        Dim lo_Grid = Grid(lo_Form, "grdEnquiry"), lo_Fups = Grid(lo_Form, "grdFollowUp")
        ' The pick makes the row current, then runs the grid's CellClick handler on column 0 of
        ' that row, as a mouse click does.
        Dim lo_Pick = Sub(ll_ID As Long) Invoke(lo_Form, "grdEnquiry_CellClick", lo_Grid, New DataGridViewCellEventArgs(0, SelectRow(lo_Grid, "Lead No", ll_ID).Index))
        Try
            Assert.Empty(Ui.Run(Sub() lo_Pick(ll_A), DialogResult.OK))
            ' The stored "10:30 AM" is shown as "10:30".
            Assert.Equal({ls_A, "10:30"}, {DirectCast(Member(lo_Form, "txtName"), TextBox).Text, DirectCast(Member(lo_Form, "txtEnqTime"), TextBox).Text})
            ' Single also asserts that the follow-up grid holds exactly the one seeded row.
            Assert.Equal("called", CStr(lo_Fups.Rows.Cast(Of DataGridViewRow)().Single().Cells("fupRemarks").Value))
            Dim ls_Shown = ""
            Dim lo_Msgs = Ui.Run(Sub() Click(lo_Form, "btnFollowUpEdit"), DialogResult.OK,
                   Sub(dlg)
                       ls_Shown = DirectCast(Member(dlg, "txtFupRemarks"), TextBox).Text
                       DirectCast(Member(dlg, "txtFupRemarks"), TextBox).Text = "called again"
                       Later(dlg, "btnSave")
                   End Sub)
            Assert.Equal({"QuotationTracker|Followup Saved"}, lo_Msgs)
            Assert.Equal("called", ls_Shown)
            Assert.Equal("called again", CStr(Value("SELECT fupRemarks FROM Followup WHERE enqID = @id", ll_A)))
            ' Answering Yes to the confirmation deletes the follow-up. The grid must then be empty
            ' and the row gone.
            Assert.Equal({"Delete Followup|Do you wish to delete selected Followup ?", "QuotationTracker|Followup Deleted"}, Ui.Run(Sub() Click(lo_Form, "btnFollowUpDelete"), DialogResult.Yes))
            Assert.Equal(0, lo_Fups.Rows.Count)
            Assert.Equal(0L, CLng(Value("SELECT COUNT(*) FROM Followup WHERE enqID = @id", ll_A)))
            Ui.Run(Sub() lo_Pick(ll_B), DialogResult.OK)
            Assert.Equal(ls_B, DirectCast(Member(lo_Form, "txtName"), TextBox).Text)
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub FollowUp_EditedTwice_KeepsTheApostropheInItsNotes()
        Dim ll_ID = NewLead(Unique("FupQuote"))
        ' The doubled quote in the SQL literal stores the text it's called.
        clsDataStore.Access.InsertStatement("INSERT INTO Followup (enqID, empID, fupDate, fupTime, fupRemarks, fupNextDate, fupNextTime) VALUES (@id, 1, @date, '10:30 AM', 'it''s called', @date, '11:00 AM')",
            {New SqlParameter("@id", ll_ID), New SqlParameter("@date", Today.AddDays(-2))})
        Dim lo_Form = Open(New frmFollowUp With {.CallingFrm = "My"}, 2)
        Dim lo_Grid = Grid(lo_Form, "grdEnquiry")
        Try
            Ui.Run(Sub() Invoke(lo_Form, "grdEnquiry_CellClick", lo_Grid, New DataGridViewCellEventArgs(0, SelectRow(lo_Grid, "Lead No", ll_ID).Index)), DialogResult.OK)
            Dim lo_Shown As New List(Of String)
            ' Two edits are saved without changing anything. Each time the dialog must show the
            ' apostrophe, and the stored text must stay the same.
            For li_Edit = 1 To 2
                Ui.Run(Sub() Click(lo_Form, "btnFollowUpEdit"), DialogResult.OK,
                       Sub(dlg)
                           lo_Shown.Add(DirectCast(Member(dlg, "txtFupRemarks"), TextBox).Text)
                           Later(dlg, "btnSave")
                       End Sub)
            Next
            Assert.Equal({"it's called", "it's called"}, lo_Shown)
            Assert.Equal("it's called", CStr(Value("SELECT fupRemarks FROM Followup WHERE enqID = @id", ll_ID)))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub FollowUp_WithoutALead_IsRefused()
        Dim lo_Form = Open(New frmFollowUp With {.CallingFrm = "My"})
        Try
            ' With no data source the grid holds no lead, so adding a follow-up has nothing to
            ' attach to.
            Grid(lo_Form, "grdEnquiry").DataSource = Nothing
            Assert.Equal({"QuotationTracker| Please select an Lead ! "}, Ui.Run(Sub() Click(lo_Form, "btnFollowupAdd"), DialogResult.OK))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Attachment_IsStoredWithTheLead()
        Dim ll_ID = NewLead(Unique("Att"))
        ' A fresh folder name is used for each run, and the folder does not exist yet.
        Dim ls_Dir = Path.Combine(Path.GetTempPath(), "qt_att_" & Guid.NewGuid().ToString("N"))
        Dim ls_File = Path.Combine(Path.GetTempPath(), Unique("offer").Replace(" ", "_") & ".txt")
        File.WriteAllText(ls_File, "offer")
        Session.Login()
        ' The attachment folder setting points at a local folder, as the Control Panel writes it.
        clsDataStore.Access.UpdateStatement("UPDATE SystemSettingsChild SET sscText1 = @dir, sscNumber1 = 5, sscYesNo1 = @on WHERE sscID = 2",
            {New SqlParameter("@dir", ls_Dir), New SqlParameter("@on", True)})
        ' The dialog is built directly with an empty attachment table. WHERE 1 <> 1 returns the
        ' columns the dialog reads but no rows.
        Dim lo_Dialog As New frmFollowupAttacment With {.pEnquiryID = ll_ID, .IsFTP = False, .pCpAttachment = New clsControlPanel.Attachment,
                                                          .dt_FollowUpEnqAttachment = clsDataStore.Access.FillStatement("SELECT eaID, enqID, eaFileName, eaDate, eaType_usrcID, eaRemarks, eaFileSize, '' AS [Document Type], 0 AS IsDeleted FROM EnquiryAttachment WHERE 1 <> 1")}
        Ui.Run(Sub() lo_Dialog.Show(), DialogResult.OK)
        ' Typed the Windows way (MONO_IOMAP lets backslash paths stand), as the program splits names on "\".
        DirectCast(Member(lo_Dialog, "txtFileName"), TextBox).Text = ls_File.Replace("/", "\")
        Assert.Contains("QuotationTracker|Attachment Saved", Ui.Run(Sub() Click(lo_Dialog, "btnSave"), DialogResult.OK))
        Assert.Equal(Path.GetFileName(ls_File), CStr(Value("SELECT eaFileName FROM EnquiryAttachment WHERE enqID = @id", ll_ID)))
        ' The file must be copied exactly once somewhere under the folder. AllDirectories allows a
        ' subfolder.
        Assert.True(Directory.GetFiles(ls_Dir, Path.GetFileName(ls_File), SearchOption.AllDirectories).Length = 1)
    End Sub

    <Fact>
    Public Sub Link_Deleted_IsRemovedWithoutAMessage()
        Dim ll_ID = NewLead(Unique("Link"))
        clsDataStore.Access.InsertStatement("INSERT INTO EnquiryLink (enqID, elFilePath, elFileName, elDate, elType_usrcID, elRemarks) VALUES (@id, 'Docs', 'offer.pdf', @date, 0, '')",
            {New SqlParameter("@id", ll_ID), New SqlParameter("@date", Today)})
        Dim lo_Form = Open(New frmFollowUp With {.CallingFrm = "My"}, 2)
        Dim lo_Grid = Grid(lo_Form, "grdEnquiry")
        Try
            Ui.Run(Sub() Invoke(lo_Form, "grdEnquiry_CellClick", lo_Grid, New DataGridViewCellEventArgs(0, SelectRow(lo_Grid, "Lead No", ll_ID).Index)), DialogResult.OK)
            Dim lo_Links = Grid(lo_Form, "grdFollowupLink")
            ' The one link row is made current, since the delete menu item acts on the current
            ' link.
            lo_Links.CurrentCell = lo_Links.Rows(0).Cells("elFileName")
            ' No message box may appear, not even a confirmation.
            Assert.Empty(Ui.Run(Sub() Click(lo_Form, "tsmDeleteLinkFile"), DialogResult.OK))
            Assert.Equal(0L, CLng(Value("SELECT COUNT(*) FROM EnquiryLink WHERE enqID = @id", ll_ID)))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Attachment_WithoutAFile_IsRefused()
        Session.Login()
        ' No file name is given, so saving must stop on the empty file box.
        Dim lo_Dialog As New frmFollowupAttacment With {.pEnquiryID = 1, .dt_FollowUpEnqAttachment = New DataTable}
        Try
            Ui.Run(Sub() lo_Dialog.Show(), DialogResult.OK)
            Ui.Run(Sub() Click(lo_Dialog, "btnSave"), DialogResult.OK)
            ' The refusal is shown through the error provider on the file box, not through a
            ' message box.
            Assert.Equal("Please Browse FileName To Attach.", DirectCast(Member(lo_Dialog, "errProvider"), ErrorProvider).GetError(DirectCast(Member(lo_Dialog, "txtFileName"), Control)))
        Finally
            lo_Dialog.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Assign_GivesTheTickedLeadToTheEmployee()
        ' An empID of 0 leaves the lead unassigned, so it is listed on the assign screen.
        Dim ll_ID = NewLead(Unique("Asg"), 0)
        Dim ll_Emp = NewEmployee(Unique("Emp"))
        Dim lo_Form = Open(New frmAssgin With {.CallingFrm = "Organization"})
        Try
            ' Cell 0 is the tick box that marks the lead for assigning.
            SelectRow(Grid(lo_Form, "grdAssginEnquiry"), "EnqID", ll_ID).Cells(0).Value = True
            Assert.Contains("QuotationTracker|Leads Assigned.", Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK, Assignee(ll_Emp)))
            Assert.Equal(ll_Emp, CLng(Value("SELECT empID FROM Enquiry WHERE enqID = @id", ll_ID)))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Assign_InEdition5_MailsTheEmployee()
        Dim ll_ID = NewLead(Unique("AsgMail"), 0)
        ' A unique address lets the assertion pick out this test's mail among the sink's messages.
        Dim ls_Mail = Guid.NewGuid().ToString("N").Substring(0, 8) & "@qt.localhost"
        Dim ll_Emp = NewEmployee(Unique("Emp"))
        ' empShowNoTeam lets the employee be listed under no team in the assign dialog.
        clsDataStore.Access.UpdateStatement("UPDATE Employee SET empEmail = @mail, empShowNoTeam = @on WHERE empID = @id",
            {New SqlParameter("@mail", ls_Mail), New SqlParameter("@on", True), New SqlParameter("@id", ll_Emp)})
        ' Using disposes the mail sink when the test ends, even after a failure.
        Using lo_Smtp As New SmtpSink
            Session.Login()
            ' The employee mail settings point at the local sink, as the Control Panel writes them.
            clsDataStore.Access.UpdateStatement("UPDATE SystemSettingsChild SET sscText2 = 'office@localhost', sscText3 = 'localhost', sscNumber1 = @port, sscText4 = '', sscYesNo1 = @on WHERE sscID = 9",
                {New SqlParameter("@port", lo_Smtp.Port), New SqlParameter("@on", True)})
            Dim lo_Form = Open(New frmAssgin With {.CallingFrm = "Organization"}, 5)
            Try
                SelectRow(Grid(lo_Form, "grdAssginEnquiry"), "EnqID", ll_ID).Cells(0).Value = True
                Dim lo_Msgs = Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK,
                       Sub(dlg)
                           ' No team: the employees shown without a team, as picking " - NO TEAM - " lists them.
                           Dim lo_Team = DirectCast(Member(dlg, "cboTeam"), ComboBox)
                           ' Setting SelectedValue in code does not raise
                           ' SelectionChangeCommitted, so its handler is invoked by hand to reload
                           ' the employee list.
                           lo_Team.SelectedValue = 0L
                           Invoke(dlg, "cboTeam_SelectionChangeCommitted", lo_Team, EventArgs.Empty)
                           DirectCast(Member(dlg, "chkEmployeeMail"), CheckBox).Checked = True
                           Assignee(ll_Emp)(dlg)
                       End Sub)
                Assert.Contains("QuotationTracker|Leads Assigned.", lo_Msgs)
                ' The mail must name the employee's address and the count of leads given, here 1.
                Assert.Contains(lo_Smtp.Messages, Function(m) m.Contains(ls_Mail) AndAlso m.Contains("1 New Leads have been assigned to you."))
            Finally
                lo_Form.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Assign_WithNothingTicked_IsRefused()
        Dim lo_Form = Open(New frmAssgin With {.CallingFrm = "Organization"})
        Try
            ' Every row is unticked, so no lead is marked for assigning.
            For Each lo_Row As DataGridViewRow In Grid(lo_Form, "grdAssginEnquiry").Rows
                lo_Row.Cells(0).Value = False
            Next
            Assert.Equal({"QuotationTracker|Select a Lead to Assign."}, Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ReAssign_MovesTheLeadAndKeepsTheReason()
        Dim ll_ID = NewLead(Unique("ReA"))
        Dim ll_Emp = NewEmployee(Unique("Emp"))
        Dim ls_Reason = Unique("moved")
        Dim lo_Form = Open(New frmReAssignEnquiry With {.CallingFrm = "Organization"})
        Try
            ' The lead is marked through the "Select" column, then the assign dialog is answered
            ' with the new employee and a reason.
            SelectRow(Grid(lo_Form, "grdEnquiry"), "EnqID", ll_ID).Cells("Select").Value = True
            Dim lo_Msgs = Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK, Assignee(ll_Emp, ls_Reason))
            Assert.Contains(lo_Msgs, Function(m) m.StartsWith("QuotationTracker|Lead has been Reassigned To"))
            Assert.Equal(ll_Emp, CLng(Value("SELECT empID FROM Enquiry WHERE enqID = @id", ll_ID)))
            ' The history row records the move from employee 1, the lead's owner given by NewLead,
            ' together with the reason typed.
            Assert.Equal(ls_Reason, CStr(Value("SELECT erhReason FROM EnquiryReassignHistory WHERE enqID = @id AND empID_From = 1", ll_ID)))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ReAssign_WithNothingTicked_IsRefused()
        Dim lo_Form = Open(New frmReAssignEnquiry With {.CallingFrm = "Organization"})
        Try
            For Each lo_Row As DataGridViewRow In Grid(lo_Form, "grdEnquiry").Rows
                lo_Row.Cells(0).Value = False
            Next
            Assert.Equal({"QuotationTracker|Select a lead to re-assign."}, Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CloseLead_MarksItLost()
        Dim ll_ID = NewLead(Unique("Cls"))
        Dim lo_Form = Open(New frmEnquiryStatus With {.CallingFrm = "My"})
        Try
            ' Column 0 of the open-leads grid holds the lead ID.
            SelectRow(Grid(lo_Form, "grdOpenEnquiry"), 0, ll_ID)
            Dim lo_Msgs = Ui.Run(Sub() Click(lo_Form, "btnUpdateEnquiry"), DialogResult.OK,
                   Sub(dlg)
                       DirectCast(Member(dlg, "rbLost"), RadioButton).Checked = True
                       DirectCast(Member(dlg, "txtRemarks"), TextBox).Text = "Too costly"
                       Later(dlg, "btnSave")
                   End Sub)
            Assert.Contains("QuotationTracker|Lead Closed.", lo_Msgs)
            ' Closing as Lost writes status 2 and keeps the typed remarks on the lead.
            Assert.Equal(2L, CLng(Value("SELECT enqStatus_syscID FROM Enquiry WHERE enqID = @id", ll_ID)))
            Assert.Equal("Too costly", CStr(Value("SELECT enqStatusRemarks FROM Enquiry WHERE enqID = @id", ll_ID)))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ReOpen_OpensAClosedLead()
        Dim ll_ID = NewLead(Unique("ReO"), 1, 2)
        Dim lo_Form = Open(New frmReOpenEnquiry With {.CallingFrm = "Organization"})
        Try
            Dim lo_Grid = Grid(lo_Form, "grdEnquiry")
            SelectRow(lo_Grid, 0, ll_ID)
            ' Only the CellClick handler picks the lead for re-opening. Without it, or after a
            ' header click, saving is refused.
            Invoke(lo_Form, "grdEnquiry_CellClick", lo_Grid, New DataGridViewCellEventArgs(0, lo_Grid.CurrentRow.Index))
            Assert.Contains("QuotationTracker|Lead re-opened.", Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK))
            Assert.Equal(0L, CLng(Value("SELECT enqStatus_syscID FROM Enquiry WHERE enqID = @id", ll_ID)))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ReOpen_AfterAHeaderClick_ReOpensNoLead()
        Dim ll_ID = NewLead(Unique("ReOHdr"), 1, 2)
        Dim lo_Form = Open(New frmReOpenEnquiry With {.CallingFrm = "Organization"})
        Try
            Dim lo_Grid = Grid(lo_Form, "grdEnquiry")
            SelectRow(lo_Grid, 0, ll_ID)
            ' A click on the column header (row -1), as when sorting, picks no lead.
            Invoke(lo_Form, "grdEnquiry_CellClick", lo_Grid, New DataGridViewCellEventArgs(1, -1))
            Assert.Contains(Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK), Function(m) m.EndsWith("|Please select lead to be re-open."))
            ' The lead must stay closed with status 2.
            Assert.Equal(2L, CLng(Value("SELECT enqStatus_syscID FROM Enquiry WHERE enqID = @id", ll_ID)))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ReOpen_WithNoLeadSelected_IsRefused()
        Dim lo_Form = Open(New frmReOpenEnquiry With {.CallingFrm = "Organization"})
        Try
            Assert.Contains(Ui.Run(Sub() Click(lo_Form, "btnSave"), DialogResult.OK), Function(m) m.EndsWith("|Please select lead to be re-open."))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Reminder_DueToday_OpensTheReminderWithTheLead()
        Dim ll_ID = NewLead(Unique("Rem"))
        ' The reminder is due one minute ago, so it counts as due today.
        clsDataStore.Access.UpdateStatement("UPDATE Enquiry SET enqIsReminderNeeded = @on, enqRemindOn = @at WHERE enqID = @id",
            {New SqlParameter("@on", True), New SqlParameter("@at", Now.AddMinutes(-1)), New SqlParameter("@id", ll_ID)})
        Session.Login()
        ' wp_ShowReminder on the main window is what opens the reminder form and sets
        ' ObjFrmReminder.
        Ui.Run(Sub() Invoke(BasCommon.ow_Main, "wp_ShowReminder"), DialogResult.OK)
        Try
            Assert.NotNull(ObjectForm.ObjFrmReminder)
            Dim lo_Grid = Grid(ObjectForm.ObjFrmReminder, "grdReminder")
            SelectRow(lo_Grid, "Lead No", ll_ID)
            Ui.Run(Sub() Click(ObjectForm.ObjFrmReminder, "btnOpen"), DialogResult.OK)
            ' Opening from the reminder shows the "My" follow-up form with this lead in its first
            ' row.
            Assert.Equal(ll_ID, CLng(Grid(ObjectForm.ObjFrmFollowUp_My, "grdEnquiry").Rows(0).Cells("Lead No").Value))
        Finally
            ' Both forms are closed only if they were opened, since an earlier failed assertion
            ' may leave either as Nothing.
            If ObjectForm.ObjFrmFollowUp_My IsNot Nothing Then ObjectForm.ObjFrmFollowUp_My.Close()
            If ObjectForm.ObjFrmReminder IsNot Nothing Then ObjectForm.ObjFrmReminder.Close()
        End Try
    End Sub

End Class
