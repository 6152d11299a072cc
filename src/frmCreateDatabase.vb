' Collects a SQL Server name, database name, user ID and password, checks them, and then sets up
' the database and saves the settings. Verify runs wf_IsValidData and then wf_CheckConnectivity.
' Only when both pass does it enable the Create Database button, which is disabled at load. Create
' Database repeats both checks. Inside one transaction it then issues a USE for the named
' database, runs wp_RunScripts_10, writes the four values to the INI file at sl_INIPath and
' commits. Any exception there rolls the transaction back, and both success and closing the window
' end the application.
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCreateDatabase
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit dispose, and the base dispose runs in
        ' Finally so it still happens if a component throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.txtuserid = New System.Windows.Forms.TextBox
        Me.btnVerify = New System.Windows.Forms.Button
        Me.txtServer = New System.Windows.Forms.TextBox
        Me.txtdbname = New System.Windows.Forms.TextBox
        Me.txtpwd = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TstripSettings = New System.Windows.Forms.ToolStrip
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.btnCreateDatabase = New System.Windows.Forms.Button
        Me.errProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TstripSettings.SuspendLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtuserid
        '
        Me.txtuserid.BackColor = System.Drawing.Color.White
        Me.txtuserid.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtuserid.ForeColor = System.Drawing.Color.Black
        Me.txtuserid.Location = New System.Drawing.Point(125, 141)
        Me.txtuserid.Name = "txtuserid"
        Me.txtuserid.Size = New System.Drawing.Size(281, 23)
        Me.txtuserid.TabIndex = 13
        '
        'btnVerify
        '
        Me.btnVerify.AutoSize = True
        Me.btnVerify.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnVerify.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnVerify.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVerify.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVerify.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnVerify.Location = New System.Drawing.Point(192, 227)
        Me.btnVerify.Name = "btnVerify"
        Me.btnVerify.Size = New System.Drawing.Size(75, 28)
        Me.btnVerify.TabIndex = 17
        Me.btnVerify.Text = "Verify"
        Me.btnVerify.UseVisualStyleBackColor = True
        '
        'txtServer
        '
        Me.txtServer.BackColor = System.Drawing.Color.White
        Me.txtServer.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServer.ForeColor = System.Drawing.Color.Black
        Me.txtServer.Location = New System.Drawing.Point(125, 57)
        Me.txtServer.Name = "txtServer"
        Me.txtServer.Size = New System.Drawing.Size(281, 23)
        Me.txtServer.TabIndex = 11
        '
        'txtdbname
        '
        Me.txtdbname.BackColor = System.Drawing.Color.White
        Me.txtdbname.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdbname.ForeColor = System.Drawing.Color.Black
        Me.txtdbname.Location = New System.Drawing.Point(125, 99)
        Me.txtdbname.Name = "txtdbname"
        Me.txtdbname.Size = New System.Drawing.Size(281, 23)
        Me.txtdbname.TabIndex = 12
        '
        'txtpwd
        '
        Me.txtpwd.BackColor = System.Drawing.Color.White
        Me.txtpwd.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpwd.ForeColor = System.Drawing.Color.Black
        Me.txtpwd.Location = New System.Drawing.Point(125, 183)
        Me.txtpwd.Name = "txtpwd"
        Me.txtpwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtpwd.Size = New System.Drawing.Size(281, 23)
        Me.txtpwd.TabIndex = 14
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(13, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 16)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Server Name *"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(13, 102)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 16)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Database Name *"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(13, 186)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 16)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Password *"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(13, 144)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 16)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "User ID *"
        '
        'TstripSettings
        '
        Me.TstripSettings.BackColor = System.Drawing.Color.White
        Me.TstripSettings.GripMargin = New System.Windows.Forms.Padding(0)
        Me.TstripSettings.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TstripSettings.ImageScalingSize = New System.Drawing.Size(22, 22)
        Me.TstripSettings.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnClose})
        Me.TstripSettings.Location = New System.Drawing.Point(0, 0)
        Me.TstripSettings.Name = "TstripSettings"
        Me.TstripSettings.Padding = New System.Windows.Forms.Padding(0, 5, 0, 5)
        Me.TstripSettings.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TstripSettings.Size = New System.Drawing.Size(422, 35)
        Me.TstripSettings.TabIndex = 21
        '
        'btnClose
        '
        Me.btnClose.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnClose.Font = New System.Drawing.Font("Webdings", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.btnClose.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.btnClose.Size = New System.Drawing.Size(49, 23)
        Me.btnClose.Text = "r"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnClose.ToolTipText = "Close"
        '
        'btnCreateDatabase
        '
        Me.btnCreateDatabase.AutoSize = True
        Me.btnCreateDatabase.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnCreateDatabase.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.btnCreateDatabase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCreateDatabase.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCreateDatabase.ForeColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.btnCreateDatabase.Location = New System.Drawing.Point(273, 227)
        Me.btnCreateDatabase.Name = "btnCreateDatabase"
        Me.btnCreateDatabase.Size = New System.Drawing.Size(131, 28)
        Me.btnCreateDatabase.TabIndex = 22
        Me.btnCreateDatabase.Text = "Create Database"
        Me.btnCreateDatabase.UseVisualStyleBackColor = True
        '
        'errProvider
        '
        Me.errProvider.ContainerControl = Me
        '
        'frmCreateDatabase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(422, 287)
        Me.Controls.Add(Me.btnCreateDatabase)
        Me.Controls.Add(Me.TstripSettings)
        Me.Controls.Add(Me.txtuserid)
        Me.Controls.Add(Me.btnVerify)
        Me.Controls.Add(Me.txtServer)
        Me.Controls.Add(Me.txtdbname)
        Me.Controls.Add(Me.txtpwd)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "frmCreateDatabase"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Create Database"
        Me.TstripSettings.ResumeLayout(False)
        Me.TstripSettings.PerformLayout()
        CType(Me.errProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    ''' <summary>
    ''' WithEvents lets the Handles clauses below bind the click handlers to these controls.
    ''' </summary>
    Friend WithEvents txtuserid As System.Windows.Forms.TextBox
    Friend WithEvents btnVerify As System.Windows.Forms.Button
    Friend WithEvents txtServer As System.Windows.Forms.TextBox
    Friend WithEvents txtdbname As System.Windows.Forms.TextBox
    Friend WithEvents txtpwd As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TstripSettings As System.Windows.Forms.ToolStrip
    Friend WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCreateDatabase As System.Windows.Forms.Button
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider

#Region "Variable Declaration"
    Dim wb_Verify As Boolean

#End Region '***** end of Variable Declaration *****

#Region "Form(Window) Events"

#Region "Form_ClientSizeChanged"

    Private Sub frmCreateDatabase_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        Me.Cursor = Cursors.WaitCursor
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region '***** end of Form_ClientSizeChanged *****


#Region "Form_Load"

    Private Sub frmCreateDatabase_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            'to set Icon
            Me.Icon = My.Resources.ST_Bg_Icon
            Me.Text = "DB Setting"

            ' Create Database stays disabled and grey until wf_Verify sees a successful
            ' connection, which sets it enabled with a white background.
            Me.btnCreateDatabase.Enabled = False
            Me.btnCreateDatabase.BackColor = Color.FromArgb(240, 240, 240)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region '***** end of Form_Load *****

#Region "Form_FormClosing"

    Private Sub frmCreateDatabase_closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Closing this window ends the whole application, not just this form.
            ' Application.Exit closes this form again; under Mono that re-enters here, so only the first pass exits.
            Static lb_Exiting As Boolean
            If lb_Exiting Then Exit Sub
            lb_Exiting = True
            Application.Exit()
            ObjFrmCreateDatabase = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region '***** end of Form_FormClosing *****

#End Region '***** end of Form(Window) Events *****

#Region "Event control (menu,toolbar,button)"

#Region "Button"

#Region "btnVerify"
    Private Sub btnVerify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerify.Click
        Try
            wf_Verify()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region '***** end of btnVerify *****

#Region "btnCrateDatabase"

    ''' <summary>
    ''' Validation and connectivity are checked again here, so the values written are the ones just
    ''' tested, not only those tested when Verify was clicked.
    ''' </summary>
    Private Sub btnCreateDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateDatabase.Click
        Dim wsSqlStmt As String = String.Empty
        Me.Cursor = Cursors.WaitCursor
        Try
            If wf_IsValidData() Then
                If wf_CheckConnectivity() Then

                    ' Everything from here to CommitTransaction runs in one transaction. A throw
                    ' from the scripts or the INI writes lands in the Catch, which rolls it back.
                    osqlTrans.BeginTransaction_SQL_Temp()

                    'writing into Qry temp
                    wsSqlStmt = "USE [" & Trim(txtdbname.Text).Replace("]", "]]") & "]"
                    ' The trimmed name has each "]" doubled so it stays one bracketed identifier.
                    ' For example, "Sales]2" becomes "USE [Sales]]2]".
                    osqlTrans.UpdateStatement_SQL_Temp(wsSqlStmt)

                    'Running Scripts
                    wp_RunScripts_10()
                    osqlTrans.UpdateStatement_SQL_Temp(wsSqlStmt)

                    ' Server, database name and user ID are written as entered under the SqlServer
                    ' section; only the password is passed through ClsEncryptDecrypt.Encrypt
                    ' first.
                    INIReadWrite.INIWrite(sl_INIPath, "SqlServer", "Server", txtServer.Text)
                    INIReadWrite.INIWrite(sl_INIPath, "SqlServer", "DatabaseName", txtdbname.Text)
                    INIReadWrite.INIWrite(sl_INIPath, "SqlServer", "UserID", txtuserid.Text)
                    INIReadWrite.INIWrite(sl_INIPath, "SqlServer", "Password", ClsEncryptDecrypt.Encrypt(txtpwd.Text))

                    ' The commit comes only after every INI write has succeeded. The message then
                    ' tells the user to restart, and Application.Exit ends the program.
                    osqlTrans.CommitTransaction()
                    MsgBox("Database created successfully!" & Chr(13) & Chr(10) & "You need to restart your application before new settings will take effect.", MsgBoxStyle.Information, "QuotationTracker")

                    Application.Exit()

                Else
                    ' A failed connection gets this message. Invalid input gets none, because
                    ' wf_IsValidData has already marked the empty fields with error icons.
                    MsgBox("Please check database setting.", MsgBoxStyle.Critical, "QuotationTracker")
                End If
            End If

        Catch ex As Exception
            osqlTrans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region '***** end of btnCrateDatabase *****

#Region "btnClose"
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
#End Region '***** end of btnClose *****

#End Region '***** end of Button *****

#End Region

#Region " Function / Procedures "

#Region "wf_Verify"

    ''' <summary>
    ''' Reports whether the entered settings connect and, on success, unlocks Create Database. Empty
    ''' fields stop it before any connection is tried.
    ''' </summary>
    Private Function wf_Verify() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Try
            If wf_IsValidData() Then

                If wf_CheckConnectivity() Then

                    MsgBox(" SQL Connection ...  OK " & Chr(13) & Chr(10), MsgBoxStyle.Information, "QuotationTracker")

                    Me.btnCreateDatabase.Enabled = True
                    Me.btnCreateDatabase.BackColor = Color.White
                Else
                    MsgBox(" SQL Connection ...   Not OK" & Chr(13) & Chr(10), MsgBoxStyle.Critical, "QuotationTracker")
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
        Me.Cursor = Cursors.Arrow
    End Function
#End Region '***** end of wf_Verify *****

#Region "wf_CheckConnectivity"
    ''' <summary>
    ''' Tries a real login with the four field values and gives True only if Open succeeds. Any
    ''' failure, such as a bad server, login or database, returns False instead of throwing.
    ''' </summary>
    Private Function wf_CheckConnectivity() As Boolean
        Dim obj_Sqlconnection As SqlConnection
        obj_Sqlconnection = New SqlConnection
        Try
            Dim obj_ConnBuilder As New SqlConnectionStringBuilder
            ' With PersistSecurityInfo off, the password is dropped from the ConnectionString once
            ' the connection is open.
            obj_ConnBuilder.PersistSecurityInfo = False
            obj_ConnBuilder.UserID = txtuserid.Text
            obj_ConnBuilder.Password = txtpwd.Text
            ' The database name is the initial catalog, so the test passes only if that database
            ' exists and the login can open it.
            obj_ConnBuilder.InitialCatalog = txtdbname.Text
            obj_ConnBuilder.DataSource = txtServer.Text
            obj_Sqlconnection.ConnectionString = obj_ConnBuilder.ConnectionString
            obj_Sqlconnection.Open()
            wf_CheckConnectivity = obj_Sqlconnection.State
            Return True
        Catch ex As Exception
            Return False
        Finally
            ' Close and Dispose run in Finally on both the success and failure paths, so a failed
            ' attempt leaves no open connection behind.
            obj_Sqlconnection.Close()
            obj_Sqlconnection.Dispose()
            obj_Sqlconnection = Nothing
        End Try
    End Function
#End Region '***** end of wf_CheckConnectivity *****

#Region "wf_IsValidData"
    ''' <summary>
    ''' Checks each of the four fields on its own rather than stopping at the first blank one. Every
    ''' empty field gets its own error icon, and a filled field has any earlier icon cleared. Trim
    ''' makes whitespace-only input count as empty. For example, a blank server and a password of "
    ''' " flag both boxes and return False.
    ''' </summary>
    Private Function wf_IsValidData() As Boolean
        Dim wb_Valid As Boolean
        Try
            wb_Valid = True

            If Trim(txtServer.Text) = "" Then
                errProvider.SetError(txtServer, "Please enter Server Name")
                wb_Valid = False
            Else
                errProvider.SetError(txtServer, "")
            End If

            If Trim(txtdbname.Text) = "" Then
                errProvider.SetError(txtdbname, "Please enter Database Name")
                wb_Valid = False
            Else
                errProvider.SetError(txtdbname, "")
            End If

            If Trim(txtuserid.Text) = "" Then
                errProvider.SetError(txtuserid, "Please enter User ID")
                wb_Valid = False
            Else
                errProvider.SetError(txtuserid, "")
            End If

            If Trim(txtpwd.Text) = "" Then
                errProvider.SetError(txtpwd, "Please enter Password")
                wb_Valid = False
            Else
                errProvider.SetError(txtpwd, "")
            End If

            If wb_Valid = False Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            ' Only an exception from the error provider reaches here. The result is then whatever
            ' wb_Valid held at that point.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Return wb_Valid
        End Try

    End Function
#End Region '***** end of wf_IsValidData *****
#End Region '***** end of Function / Procedures *****

End Class
