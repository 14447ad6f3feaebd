Partial Class frmFacilities
    Inherits Common.frmDataEntry

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dtBeginDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtExcessFees As System.Windows.Forms.TextBox
    Friend WithEvents lblExcessFees As System.Windows.Forms.Label
    Friend WithEvents txtFacilities As System.Windows.Forms.TextBox
    Friend WithEvents lblFacilitiesFees As System.Windows.Forms.Label
    Friend WithEvents txtCreditLimit As System.Windows.Forms.TextBox
    Friend WithEvents lblCreditLimit As System.Windows.Forms.Label
    Friend WithEvents lblFacilitiesBeginDate As System.Windows.Forms.Label
    Friend WithEvents dtEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblToDate As System.Windows.Forms.Label
    Friend WithEvents lblCustomerName As System.Windows.Forms.Label
    Friend WithEvents lblCustomer As System.Windows.Forms.Label
    Friend WithEvents lblcustomerId As System.Windows.Forms.Label
    Friend WithEvents cnPririnor As System.Data.SqlClient.SqlConnection
    Friend WithEvents daFacilities As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents chkClosed As System.Windows.Forms.CheckBox
    Friend WithEvents lblClosed As System.Windows.Forms.Label
    Friend WithEvents dsFacilities As InterestLibrary.ds
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnSaveMe As System.Windows.Forms.Button
    Friend WithEvents lblPer As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Overloads Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmFacilities))
        Dim manager As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnSaveMe = New System.Windows.Forms.Button
        Me.btnNew = New System.Windows.Forms.Button
        Me.chkClosed = New System.Windows.Forms.CheckBox
        Me.dtBeginDate = New System.Windows.Forms.DateTimePicker
        Me.dsFacilities = New InterestLibrary.ds
        Me.lblClosed = New System.Windows.Forms.Label
        Me.lblcustomerId = New System.Windows.Forms.Label
        Me.lblCustomerName = New System.Windows.Forms.Label
        Me.lblCustomer = New System.Windows.Forms.Label
        Me.txtExcessFees = New System.Windows.Forms.TextBox
        Me.lblExcessFees = New System.Windows.Forms.Label
        Me.txtFacilities = New System.Windows.Forms.TextBox
        Me.lblFacilitiesFees = New System.Windows.Forms.Label
        Me.txtCreditLimit = New System.Windows.Forms.TextBox
        Me.lblCreditLimit = New System.Windows.Forms.Label
        Me.lblFacilitiesBeginDate = New System.Windows.Forms.Label
        Me.dtEndDate = New System.Windows.Forms.DateTimePicker
        Me.lblToDate = New System.Windows.Forms.Label
        Me.cnPririnor = New System.Data.SqlClient.SqlConnection
        Me.daFacilities = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand
        Me.lblPer = New System.Windows.Forms.Label
        Me.GroupBox2.SuspendLayout()
        CType(Me.dsFacilities, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblPer)
        Me.GroupBox2.Controls.Add(Me.btnSaveMe)
        Me.GroupBox2.Controls.Add(Me.btnNew)
        Me.GroupBox2.Controls.Add(Me.chkClosed)
        Me.GroupBox2.Controls.Add(Me.dtBeginDate)
        Me.GroupBox2.Controls.Add(Me.lblClosed)
        Me.GroupBox2.Controls.Add(Me.lblcustomerId)
        Me.GroupBox2.Controls.Add(Me.lblCustomerName)
        Me.GroupBox2.Controls.Add(Me.lblCustomer)
        Me.GroupBox2.Controls.Add(Me.txtExcessFees)
        Me.GroupBox2.Controls.Add(Me.lblExcessFees)
        Me.GroupBox2.Controls.Add(Me.txtFacilities)
        Me.GroupBox2.Controls.Add(Me.lblFacilitiesFees)
        Me.GroupBox2.Controls.Add(Me.txtCreditLimit)
        Me.GroupBox2.Controls.Add(Me.lblCreditLimit)
        Me.GroupBox2.Controls.Add(Me.lblFacilitiesBeginDate)
        Me.GroupBox2.Controls.Add(Me.dtEndDate)
        Me.GroupBox2.Controls.Add(Me.lblToDate)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(443, 160)
        Me.GroupBox2.TabIndex = 18
        Me.GroupBox2.TabStop = False
        '
        'btnSaveMe
        '
        Me.btnSaveMe.Image = CType(resources.GetObject("btnSaveMe.Image"), System.Drawing.Image)
        Me.btnSaveMe.Location = New System.Drawing.Point(128, 128)
        Me.btnSaveMe.Name = "btnSaveMe"
        Me.btnSaveMe.Size = New System.Drawing.Size(64, 23)
        Me.btnSaveMe.TabIndex = 42
        '
        'btnNew
        '
        Me.btnNew.Image = CType(resources.GetObject("btnNew.Image"), System.Drawing.Image)
        Me.btnNew.Location = New System.Drawing.Point(240, 128)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(64, 23)
        Me.btnNew.TabIndex = 41
        '
        'chkClosed
        '
        Me.chkClosed.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.chkClosed.Location = New System.Drawing.Point(16, 93)
        Me.chkClosed.Name = "chkClosed"
        Me.chkClosed.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkClosed.Size = New System.Drawing.Size(100, 20)
        Me.chkClosed.TabIndex = 39
        Me.chkClosed.Tag = ""
        Me.chkClosed.Text = "مغلق"
        '
        'dtBeginDate
        '
        Me.dtBeginDate.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.dtBeginDate.CustomFormat = "yyyy/MM/dd"
        Me.dtBeginDate.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsFacilities, "cmnCustomersInterestFacilities_Select.FacilitiesBeginingDate"))
        Me.dtBeginDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtBeginDate.Location = New System.Drawing.Point(244, 42)
        Me.dtBeginDate.Name = "dtBeginDate"
        Me.dtBeginDate.Size = New System.Drawing.Size(100, 20)
        Me.dtBeginDate.TabIndex = 1
        Me.dtBeginDate.Tag = ""
        '
        'dsFacilities
        '
        Me.dsFacilities.DataSetName = "ds"
        Me.dsFacilities.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'lblClosed
        '
        Me.lblClosed.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsFacilities, "cmnCustomersInterestFacilities_Select.Closed"))
        Me.lblClosed.Location = New System.Drawing.Point(48, 99)
        Me.lblClosed.Name = "lblClosed"
        Me.lblClosed.Size = New System.Drawing.Size(32, 8)
        Me.lblClosed.TabIndex = 40
        '
        'lblcustomerId
        '
        Me.lblcustomerId.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsFacilities, "cmnCustomersInterestFacilities_Select.CustomerInterestID"))
        Me.lblcustomerId.Location = New System.Drawing.Point(256, 48)
        Me.lblcustomerId.Name = "lblcustomerId"
        Me.lblcustomerId.Size = New System.Drawing.Size(40, 8)
        Me.lblcustomerId.TabIndex = 38
        '
        'lblCustomerName
        '
        Me.lblCustomerName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCustomerName.Location = New System.Drawing.Point(16, 15)
        Me.lblCustomerName.Name = "lblCustomerName"
        Me.lblCustomerName.Size = New System.Drawing.Size(328, 20)
        Me.lblCustomerName.TabIndex = 37
        '
        'lblCustomer
        '
        Me.lblCustomer.Location = New System.Drawing.Point(335, 15)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(100, 20)
        Me.lblCustomer.TabIndex = 36
        Me.lblCustomer.Text = "الحساب"
        '
        'txtExcessFees
        '
        Me.txtExcessFees.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.txtExcessFees.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsFacilities, "cmnCustomersInterestFacilities_Select.ExcessInterest"))
        Me.txtExcessFees.Location = New System.Drawing.Point(36, 67)
        Me.txtExcessFees.Name = "txtExcessFees"
        Me.txtExcessFees.Size = New System.Drawing.Size(80, 20)
        Me.txtExcessFees.TabIndex = 5
        Me.txtExcessFees.Tag = "ادخل عمولة التجاوز"
        Me.txtExcessFees.Text = ""
        '
        'lblExcessFees
        '
        Me.lblExcessFees.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.lblExcessFees.Location = New System.Drawing.Point(108, 67)
        Me.lblExcessFees.Name = "lblExcessFees"
        Me.lblExcessFees.TabIndex = 33
        Me.lblExcessFees.Text = "عمولة التجاوز"
        '
        'txtFacilities
        '
        Me.txtFacilities.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.txtFacilities.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsFacilities, "cmnCustomersInterestFacilities_Select.FacilitiesFees"))
        Me.txtFacilities.Location = New System.Drawing.Point(244, 67)
        Me.txtFacilities.Name = "txtFacilities"
        Me.txtFacilities.TabIndex = 3
        Me.txtFacilities.Tag = "ادخل عمولة منح التسهيلات"
        Me.txtFacilities.Text = ""
        '
        'lblFacilitiesFees
        '
        Me.lblFacilitiesFees.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.lblFacilitiesFees.Location = New System.Drawing.Point(335, 67)
        Me.lblFacilitiesFees.Name = "lblFacilitiesFees"
        Me.lblFacilitiesFees.Size = New System.Drawing.Size(100, 20)
        Me.lblFacilitiesFees.TabIndex = 30
        Me.lblFacilitiesFees.Text = "عمولة منح التسهيلات"
        '
        'txtCreditLimit
        '
        Me.txtCreditLimit.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.txtCreditLimit.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsFacilities, "cmnCustomersInterestFacilities_Select.CreditLimit"))
        Me.txtCreditLimit.Location = New System.Drawing.Point(244, 93)
        Me.txtCreditLimit.Name = "txtCreditLimit"
        Me.txtCreditLimit.TabIndex = 4
        Me.txtCreditLimit.Tag = "ادخل حد السحب"
        Me.txtCreditLimit.Text = ""
        '
        'lblCreditLimit
        '
        Me.lblCreditLimit.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.lblCreditLimit.Location = New System.Drawing.Point(335, 93)
        Me.lblCreditLimit.Name = "lblCreditLimit"
        Me.lblCreditLimit.TabIndex = 28
        Me.lblCreditLimit.Text = "حد السحب"
        '
        'lblFacilitiesBeginDate
        '
        Me.lblFacilitiesBeginDate.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.lblFacilitiesBeginDate.Location = New System.Drawing.Point(335, 42)
        Me.lblFacilitiesBeginDate.Name = "lblFacilitiesBeginDate"
        Me.lblFacilitiesBeginDate.Size = New System.Drawing.Size(100, 20)
        Me.lblFacilitiesBeginDate.TabIndex = 27
        Me.lblFacilitiesBeginDate.Text = "تاريخ منح التسهيلات"
        '
        'dtEndDate
        '
        Me.dtEndDate.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.dtEndDate.CustomFormat = "yyyy/MM/dd"
        Me.dtEndDate.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.dsFacilities, "cmnCustomersInterestFacilities_Select.FacilitiesEndDate"))
        Me.dtEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtEndDate.Location = New System.Drawing.Point(16, 42)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.Size = New System.Drawing.Size(100, 20)
        Me.dtEndDate.TabIndex = 2
        Me.dtEndDate.Tag = ""
        '
        'lblToDate
        '
        Me.lblToDate.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.lblToDate.Location = New System.Drawing.Point(108, 42)
        Me.lblToDate.Name = "lblToDate"
        Me.lblToDate.Size = New System.Drawing.Size(100, 20)
        Me.lblToDate.TabIndex = 26
        Me.lblToDate.Text = "تاريخ انتهاء التسهيلات"
        '
        'cnPririnor
        '
        Me.cnPririnor.ConnectionString = CType(manager.GetValue("cnPririnor.ConnectionString", GetType(System.String)), String)
        '
        'daFacilities
        '
        Me.daFacilities.DeleteCommand = Me.SqlDeleteCommand1
        Me.daFacilities.InsertCommand = Me.SqlInsertCommand1
        Me.daFacilities.SelectCommand = Me.SqlSelectCommand1
        Me.daFacilities.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "cmnCustomersInterestFacilities_Select", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("CustomerInterestID", "CustomerInterestID"), New System.Data.Common.DataColumnMapping("CreditLimit", "CreditLimit"), New System.Data.Common.DataColumnMapping("FacilitiesBeginingDate", "FacilitiesBeginingDate"), New System.Data.Common.DataColumnMapping("FacilitiesEndDate", "FacilitiesEndDate"), New System.Data.Common.DataColumnMapping("ExcessInterest", "ExcessInterest"), New System.Data.Common.DataColumnMapping("FacilitiesFees", "FacilitiesFees"), New System.Data.Common.DataColumnMapping("Closed", "Closed")})})
        Me.daFacilities.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = "[cmnCustomersInterestFacilities_Delete]"
        Me.SqlDeleteCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand1.Connection = Me.cnPririnor
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Closed", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Closed", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CreditLimit", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreditLimit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CustomerInterestID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CustomerInterestID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ExcessInterest", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ExcessInterest", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilitiesBeginingDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilitiesBeginingDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilitiesEndDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilitiesEndDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilitiesFees", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilitiesFees", System.Data.DataRowVersion.Original, Nothing))
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = "[cmnCustomersInterestFacilities_Insert]"
        Me.SqlInsertCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand1.Connection = Me.cnPririnor
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CustomerInterestID", System.Data.SqlDbType.Int, 4, "CustomerInterestID"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CreditLimit", System.Data.SqlDbType.Float, 8, "CreditLimit"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FacilitiesBeginingDate", System.Data.SqlDbType.DateTime, 8, "FacilitiesBeginingDate"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FacilitiesEndDate", System.Data.SqlDbType.DateTime, 8, "FacilitiesEndDate"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ExcessInterest", System.Data.SqlDbType.Float, 8, "ExcessInterest"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FacilitiesFees", System.Data.SqlDbType.Float, 8, "FacilitiesFees"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Closed", System.Data.SqlDbType.Bit, 1, "Closed"))
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "[cmnCustomersInterestFacilities_Select]"
        Me.SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand1.Connection = Me.cnPririnor
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.Int, 4))
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = "[cmnCustomersInterestFacilities_Update]"
        Me.SqlUpdateCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand1.Connection = Me.cnPririnor
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CustomerInterestID", System.Data.SqlDbType.Int, 4, "CustomerInterestID"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CreditLimit", System.Data.SqlDbType.Float, 8, "CreditLimit"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FacilitiesBeginingDate", System.Data.SqlDbType.DateTime, 8, "FacilitiesBeginingDate"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FacilitiesEndDate", System.Data.SqlDbType.DateTime, 8, "FacilitiesEndDate"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ExcessInterest", System.Data.SqlDbType.Float, 8, "ExcessInterest"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FacilitiesFees", System.Data.SqlDbType.Float, 8, "FacilitiesFees"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Closed", System.Data.SqlDbType.Bit, 1, "Closed"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Closed", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Closed", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CreditLimit", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreditLimit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CustomerInterestID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CustomerInterestID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ExcessInterest", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ExcessInterest", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilitiesBeginingDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilitiesBeginingDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilitiesEndDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilitiesEndDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilitiesFees", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilitiesFees", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.Int, 4, "ID"))
        '
        'lblPer
        '
        Me.lblPer.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.lblPer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblPer.Location = New System.Drawing.Point(16, 67)
        Me.lblPer.Name = "lblPer"
        Me.lblPer.Size = New System.Drawing.Size(16, 20)
        Me.lblPer.TabIndex = 50
        Me.lblPer.Text = "%"
        '
        'frmFacilities
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(450, 168)
        Me.Controls.Add(Me.GroupBox2)
        Me.Name = "frmFacilities"
        Me.Text = "frmFacilities"
        Me.Controls.SetChildIndex(Me.GroupBox2, 0)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dsFacilities, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
