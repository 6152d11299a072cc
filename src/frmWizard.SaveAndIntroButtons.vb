' Drives a setup wizard form: navigation buttons move between tab pages, and wp_Add writes
' everything typed into the wizard to the database inside one transaction. Multi-line text boxes
' are read line by line, skipping blank lines, and each line becomes an Employee, Product, Brand
' or UsrChild row, with text cut to a fixed length and quotes escaped before being concatenated
' into SQL. IDs of employees inserted during the run are kept in odt_Employee so a team can be
' built around the manager picked in cboTM, which btnNextTeam_Click fills from the same employee
' lines. Success commits and closes the form, and any exception rolls back every write made in the
' run.
Partial Public Class frmWizard
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

    End Function

    ' For easy import and checks
    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim lvi_counter As Integer
        ' lvl_EmplCount is the cap on inserted employees and lvl_count is how many have been
        ' inserted so far; only nonblank lines add to the count.
        Dim lvl_EmplCount, lvl_Loop, lvl_getEmplID, lvl_TeamID As Long
        Dim lvd_Price As Double
        Dim lvl_TMID As Long = 0
        Dim lvl_count As Long = 0
        Dim lvs_command, lvs_text, lvs_short As String
        Dim lvs_array(), lvs_array1() As String
        Dim lvs_leads() As String
        Dim lvs_mytext As String = ""
        Dim lvs_Team As String
        Dim lvs_array2() As String
        Dim lvs_array3() As String
        Dim lvs_array4() As String
        Dim lvs_array6() As String

        Cursor = Cursors.WaitCursor

        Try
            ' Every statement from here to CommitTransaction runs in this one transaction, so a
            ' failure at any step undoes all earlier steps, including the login update.
            OTrans.BeginTransaction()

            ' Rebuilt on each save, so it holds only the IDs of employees inserted by this run,
            ' not rows already in the table.
            odt_Employee = New System.Data.DataTable
            odt_Employee.Columns.Add().ColumnName = "empID"
            odt_Employee.Columns("empID").DataType = GetType(Int64)
            odt_Employee.Columns("empID").DefaultValue = 0

            Dim lvs_LoginName, lvs_Password As String
            lvs_LoginName = txtLoginName.Text
            lvs_Password = txtPassword.Text
            ' Stores the typed login name and password on the row with empID 1; doubling each
            ' single quote keeps a quote in the text from ending the SQL string literal.
            lvs_command = "UPDATE Employee SET empLoginID='" & lvs_LoginName.Replace("'", "''") & "', empPassword='" & lvs_Password.Replace("'", "''") & "' WHERE empID=1"
            OTrans.UpdateStatement(lvs_command)

            ''Get Employees from textbox
            lvs_leads = txtEmployee.Lines

            ''Insert into Employee 
            If lg_Edition = 1 And lg_LicenseType = 1 Then
                ' The cap depends on edition and license type: with NoOfUsers = 5 and a license
                ' type other than 1, the cap is 4, so only the first four nonblank lines are
                ' inserted and any later lines are ignored.
                lvl_EmplCount = 2
            ElseIf lg_LicenseType = 1 Then
                lvl_EmplCount = lvs_leads.Length
            Else
                lvl_EmplCount = og_License.NoOfUsers - 1
            End If
            For lvl_Loop = 0 To lvs_leads.Length - 1

                lvs_short = lvs_leads(lvl_Loop).ToString
                lvs_short = Mid(lvs_short, 1, 50)
                ' The first space-separated word, cut to 15 characters, becomes both login ID and
                ' password. For example, "Sales Rep" gives "Sales". Splitting an empty string
                ' still yields one element, so index 0 exists for blank lines too.
                lvs_array4 = lvs_short.Split(" ")
                lvs_Team = lvs_array4(0)
                lvs_Team = Mid(lvs_Team, 1, 15)
                If lvs_short <> "" Then 'pra sa mga walang line
                    ' The cap is checked before inserting, so once lvl_count reaches lvl_EmplCount
                    ' the loop stops without inserting the current line.
                    If lvl_EmplCount = lvl_count Then Exit For
                    lvs_command = "INSERT INTO Employee(empName,empPassword,empLoginID,empAssignLeads,empShowNoTeam,empIsActive) VALUES('" & lvs_short.Replace("'", "''") & "'," & "'" & lvs_Team.Replace("'", "''") & "','" & lvs_Team.Replace("'", "''") & "'," & ClsValueParser.BooleanValue(True) & "," & ClsValueParser.BooleanValue(True) & "," & ClsValueParser.BooleanValue(True) & ")"
                    lvl_TMID = OTrans.InsertStatement(lvs_command)
                    ' Each new ID is recorded so the team step below can add the employee as a
                    ' team member.
                    odt_Employee.Rows.Add(lvl_TMID)
                    lvs_command = "UPDATE Employee SET ProfID = 13 WHERE empID = " & lvl_TMID
                    OTrans.UpdateStatement(lvs_command)
                    lvl_count += 1
                End If
            Next lvl_Loop

            ' This matches on the combo text cut to 50 characters, the same cut applied to each
            ' stored empName.
            lvs_command = "SELECT empID FROM Employee WHERE empName = '" & Mid(cboTM.Text, 1, 50).Replace("'", "''") & "'"
            ' The result is held as a Long, and a zero result skips the whole team block, so no
            ' Team or TeamEmployee rows are written.
            lvl_getEmplID = OTrans.GetSingleValue(lvs_command)

            'NEW 11-23-07
            'Update TM if player
            If lvl_getEmplID <> 0 Then
                ' When the chosen manager was inserted above, this overwrites the ProfID of 13 set
                ' at insert time, so the order of the two updates matters.
                lvs_command = "UPDATE Employee SET profID = 14 WHERE empID = " & lvl_getEmplID
                OTrans.UpdateStatement(lvs_command)

                'INSERT INTO TEAM, TEAMEMPLOYEE
                lvs_mytext = Trim(txtTeam.Text)
                lvs_mytext = Mid(lvs_mytext, 1, 50).Replace("'", "''")

                ' The creation date is written as text in yyyy-MM-dd form from the current date.
                lvs_command = "INSERT INTO Team(tName,empID,tCreatedDate,tIsActive)VALUES('" & lvs_mytext & "'," & lvl_getEmplID & ",'" & Format(Today(), "yyyy-MM-dd") & "'," & ClsValueParser.BooleanValue(True) & ")"
                lvl_TeamID = OTrans.InsertStatement(lvs_command)

                For Each odtlvRow As DataRow In odt_Employee.Rows
                    ' The manager owns the team through Team.empID and is excluded here, so only
                    ' the other newly inserted employees become TeamEmployee rows.
                    If lvl_getEmplID <> odtlvRow.Item("empID") Then
                        lvs_command = "INSERT INTO TeamEmployee(tID,empID) VALUES(" & lvl_TeamID & "," & odtlvRow.Item("empID") & ")"
                        OTrans.InsertStatement(lvs_command)
                    End If
                Next

            End If

            'Get Product Line per line then update line by Comma
            For lvl_Loop = 0 To txtProduct.Lines.Length - 1
                lvs_array3 = txtProduct.Lines
                lvs_text = lvs_array3(lvl_Loop)
                If lvs_text <> "" Then
                    ' Each product line is split on commas. "Widget,25.5" gives name Widget and
                    ' price 25.5. "Widget" gives price 1. "Widget,abc" gives price 1. "A,2,3" uses
                    ' A and 2 and ignores the rest.
                    lvs_array1 = lvs_text.Split(",")
                    If lvs_array1.Length = 2 Then
                        For lvi_counter = 0 To lvs_array1.Length - 1
                            lvs_mytext = lvs_array1(0)
                            If IsNumeric(lvs_array1(1)) Then
                                lvd_Price = lvs_array1(1)
                                ' A price above 9999999999999994 also falls back to 1.
                                If lvd_Price > 9999999999999994 Then lvd_Price = 1
                            Else
                                lvd_Price = 1
                            End If
                        Next lvi_counter
                    ElseIf lvs_array1.Length = 1 Then 'if walang comma
                        For lvi_counter = 0 To lvs_array1.Length - 1
                            lvs_mytext = lvs_array1(0)
                        Next
                        lvd_Price = 1
                    ElseIf lvs_array1.Length > 2 Then
                        lvs_mytext = lvs_array1(0)
                        If IsNumeric(lvs_array1(1)) Then
                            lvd_Price = lvs_array1(1)
                            If lvd_Price > 9999999999999994 Then lvd_Price = 1
                        Else
                            lvd_Price = 1
                        End If
                    End If
                    ' The name is cut to 50 characters after parsing, so the comma split sees the
                    ' whole line.
                    lvs_mytext = Mid(lvs_mytext, 1, 50)
                    lvs_command = "INSERT INTO Product(ProdName,ProdPrice,ProdIsActive) VALUES('" & lvs_mytext.Replace("'", "''") & "'," & lvd_Price & "," & ClsValueParser.BooleanValue(True) & ")"
                    OTrans.InsertStatement(lvs_command)
                End If
            Next

            'Insert into Brand
            lvs_array = txtBrand.Lines
            For lvi_counter = 0 To lvs_array.Length - 1
                lvs_short = lvs_array(lvi_counter).ToString
                If lvs_short <> "" Then
                    ' Brand names are cut to 100 characters, while the other lists in this method
                    ' use 50.
                    lvs_short = Mid(lvs_short, 1, 100)
                    lvs_short = lvs_short.Replace("'", "''")
                    lvs_command = "INSERT INTO Brand(bndName,bndIsActive) VALUES('" & lvs_short & "'," & ClsValueParser.BooleanValue(True) & ")"
                    OTrans.InsertStatement(lvs_command)
                End If
            Next lvi_counter

            'INSERT INTO UsrChild
            lvs_array2 = txtRegion.Lines
            For lvi_counter = 0 To lvs_array2.Length - 1
                lvs_short = lvs_array2(lvi_counter).ToString
                If lvs_short <> "" Then
                    lvs_short = Mid(lvs_short, 1, 50)
                    ' Region lines, and each list that follows, go into the same UsrChild table,
                    ' told apart only by the literal usrpID given in each insert: 8, 4, 5, 6 and
                    ' 7.
                    lvs_command = "INSERT INTO UsrChild(usrpID,usrcName,usrcIsActive) VALUES(" & 8 & ",'" & lvs_short.Replace("'", "''") & "'," & ClsValueParser.BooleanValue(True) & ")"
                    OTrans.InsertStatement(lvs_command)
                End If
            Next lvi_counter

            'INSERT INTO UsrChild
            lvs_array1 = txtFollowupType.Lines
            For lvi_counter = 0 To lvs_array1.Length - 1
                lvs_text = lvs_array1(lvi_counter).ToString
                If lvs_text <> "" Then
                    lvs_text = Mid(lvs_text, 1, 50)
                    lvs_command = "INSERT INTO UsrChild(usrpID,usrcName,usrcIsActive) VALUES(" & 4 & ",'" & lvs_text.Replace("'", "''") & "'," & ClsValueParser.BooleanValue(True) & ")"
                    OTrans.InsertStatement(lvs_command)
                End If
            Next lvi_counter

            'INSERT INTO UsrChild
            lvs_array6 = txtBooked.Lines
            For lvi_counter = 0 To lvs_array6.Length - 1
                lvs_short = lvs_array6(lvi_counter).ToString
                If lvs_short <> "" Then
                    lvs_short = Mid(lvs_short, 1, 50)
                    lvs_command = "INSERT INTO UsrChild(usrpID,usrcName,usrcIsActive) VALUES(" & 5 & ",'" & lvs_short.Replace("'", "''") & "'," & ClsValueParser.BooleanValue(True) & ")"
                    OTrans.InsertStatement(lvs_command)
                End If
            Next lvi_counter

            'INSERT INTO UsrChild
            lvs_array3 = txtLost.Lines
            For lvi_counter = 0 To lvs_array3.Length - 1
                lvs_text = lvs_array3(lvi_counter).ToString
                If lvs_text <> "" Then
                    lvs_text = Mid(lvs_text, 1, 50)
                    lvs_command = "INSERT INTO UsrChild(usrpID,usrcName,usrcIsActive) VALUES(" & 6 & ",'" & lvs_text.Replace("'", "''") & "'," & ClsValueParser.BooleanValue(True) & ")"
                    OTrans.InsertStatement(lvs_command)
                End If
            Next lvi_counter

            'INSERT INTO UsrChild
            lvs_array4 = txtCancel.Lines
            For lvi_counter = 0 To lvs_array4.Length - 1
                ' In this loop lvs_command holds the line text and lvs_text holds the SQL, the
                ' reverse of the other loops.
                lvs_command = lvs_array4(lvi_counter).ToString
                If lvs_command <> "" Then
                    lvs_command = Mid(lvs_command, 1, 50)
                    lvs_text = "INSERT INTO UsrChild(usrpID,usrcName,usrcIsActive) VALUES(" & 7 & ",'" & lvs_command.Replace("'", "''") & "'," & ClsValueParser.BooleanValue(True) & ")"
                    OTrans.InsertStatement(lvs_text)
                End If
            Next lvi_counter

            ' Clears sscYesNo1 on the Show_Wizard settings row in the same transaction as the
            ' data, so it stays set if the save fails.
            lvs_command = "UPDATE SystemSettingsChild SET sscYesNo1= " & ClsValueParser.BooleanValue(False) & " WHERE sscID= " & eSystemSettingsChild.Show_Wizard
            OTrans.UpdateStatement(lvs_command)

            Dim lvs_BusName As String = ""
            Dim lvs_BusAdd As String = ""
            Dim lvs_BusContact As String = ""
            Dim lvs_BusTax As String = ""

            ' Here apostrophes are replaced by spaces instead of doubled, so "Joe's Shop" is
            ' stored as "Joe s Shop".
            lvs_BusName = Trim(txtName.Text.Replace("'", " "))
            lvs_BusAdd = Trim(txtAddress.Text.Replace("'", " "))
            lvs_BusContact = Trim(txtContact.Text.Replace("'", " "))
            lvs_BusTax = Trim(txtTaxNo.Text.Replace("'", " "))

            lvs_command = "UPDATE SystemSettingsChild SET sscText1 = '" & lvs_BusName & "',sscText2='" & lvs_BusAdd & "',sscText3='" & lvs_BusContact & "', sscText4='" & lvs_BusTax & "' WHERE sscID = " & 11
            OTrans.UpdateStatement(lvs_command)

            OTrans.CommitTransaction()

            ' Closing raises FormClosed, whose handler already shows ow_Main.
            Me.Close()

            ow_Main.Show()
            Me.Icon = My.Resources.QT_logo
        Catch ex As Exception
            ' The form stays open after a rollback, so the user can correct the input and save
            ' again.
            OTrans.RollbackTransaction()
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill

    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub

    ''' <summary>
    ''' Runs on every way the form closes, including the intro close button, skip and a successful
    ''' save.
    ''' </summary>
    Private Sub frmWizard_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ow_Main.Show()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnIntroClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIntroClose.Click
        Try

            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnNxtEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNxtEmployee.Click
        Try

            ' In edition 6 the employee tab is skipped and the wizard goes straight to products.
            Select Case lg_Edition
                Case 6
                    tcWizard.SelectedTab = tpProduct
                Case Else
                    tcWizard.SelectedTab = tpEmployee
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnSkipEmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSkipEmp.Click
        Try

            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnIntro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIntro.Click
        Try

            tcWizard.SelectedTab = tpIntro

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnNextTeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextTeam.Click
        Try
            Dim lvs_leads() As String
            Dim lvs_short As String
            Dim lvi_counter As Integer

            lvs_leads = txtEmployee.Lines
            ' Cleared first so revisiting this step doesn't duplicate entries. Lines are added in
            ' full, and the lookup in wp_Add cuts the chosen text to 50 characters to match the
            ' stored names.
            cboTM.Items.Clear()
            For lvi_counter = 0 To lvs_leads.Length - 1
                lvs_short = lvs_leads(lvi_counter).ToString
                If lvs_short <> "" Then
                    cboTM.Items.Add(lvs_short)
                End If
            Next lvi_counter

            Select Case lg_Edition
                ' Edition 1 skips the team tab, so no manager is chosen and the team block in
                ' wp_Add finds no employee ID.
                Case 1
                    tcWizard.SelectedTab = tpProduct
                Case Else
                    tcWizard.SelectedTab = tpTeam
            End Select


        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

End Class
