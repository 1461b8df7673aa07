Partial Public Class DSReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class ViewEmployeesDataTable
        Inherits Global.System.Data.TypedTableBase(Of ViewEmployeesRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnEmployeeID = New Global.System.Data.DataColumn("EmployeeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeID)
            Me.columnEmployeeCode = New Global.System.Data.DataColumn("EmployeeCode", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeCode)
            Me.columnEmployeeNameA = New Global.System.Data.DataColumn("EmployeeNameA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeNameA)
            Me.columnEmployeeNameE = New Global.System.Data.DataColumn("EmployeeNameE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployeeNameE)
            Me.columnPasswords = New Global.System.Data.DataColumn("Passwords", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPasswords)
            Me.columnGenderID = New Global.System.Data.DataColumn("GenderID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGenderID)
            Me.columnDOBHI = New Global.System.Data.DataColumn("DOBHI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOBHI)
            Me.columnDOBGR = New Global.System.Data.DataColumn("DOBGR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDOBGR)
            Me.columnReligionID = New Global.System.Data.DataColumn("ReligionID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReligionID)
            Me.columnQualification = New Global.System.Data.DataColumn("Qualification", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQualification)
            Me.columnMajor = New Global.System.Data.DataColumn("Major", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMajor)
            Me.columnMaritalStatus = New Global.System.Data.DataColumn("MaritalStatus", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaritalStatus)
            Me.columnDependents = New Global.System.Data.DataColumn("Dependents", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDependents)
            Me.columnPassportNo = New Global.System.Data.DataColumn("PassportNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPassportNo)
            Me.columnPassportExpires = New Global.System.Data.DataColumn("PassportExpires", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPassportExpires)
            Me.columnNationalNo = New Global.System.Data.DataColumn("NationalNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNationalNo)
            Me.columnNationalExpires = New Global.System.Data.DataColumn("NationalExpires", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNationalExpires)
            Me.columnResidenceNo = New Global.System.Data.DataColumn("ResidenceNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnResidenceNo)
            Me.columnResidenceExpires = New Global.System.Data.DataColumn("ResidenceExpires", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnResidenceExpires)
            Me.columnDrivingLicNo = New Global.System.Data.DataColumn("DrivingLicNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDrivingLicNo)
            Me.columnDrivingLicExpires = New Global.System.Data.DataColumn("DrivingLicExpires", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDrivingLicExpires)
            Me.columnMedicalInsurance = New Global.System.Data.DataColumn("MedicalInsurance", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMedicalInsurance)
            Me.columnMedicalInsExpires = New Global.System.Data.DataColumn("MedicalInsExpires", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMedicalInsExpires)
            Me.columnSocialInsurance = New Global.System.Data.DataColumn("SocialInsurance", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSocialInsurance)
            Me.columnBankName = New Global.System.Data.DataColumn("BankName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBankName)
            Me.columnBankAccountNo = New Global.System.Data.DataColumn("BankAccountNo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBankAccountNo)
            Me.columnAddressA = New Global.System.Data.DataColumn("AddressA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddressA)
            Me.columnAddressE = New Global.System.Data.DataColumn("AddressE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddressE)
            Me.columnPhone = New Global.System.Data.DataColumn("Phone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhone)
            Me.columnMobile = New Global.System.Data.DataColumn("Mobile", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMobile)
            Me.columnEmail = New Global.System.Data.DataColumn("Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmail)
            Me.columnSponsorNameID = New Global.System.Data.DataColumn("SponsorNameID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSponsorNameID)
            Me.columnSponsorPhone = New Global.System.Data.DataColumn("SponsorPhone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSponsorPhone)
            Me.columnSponsorAddress = New Global.System.Data.DataColumn("SponsorAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSponsorAddress)
            Me.columnBranchID = New Global.System.Data.DataColumn("BranchID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBranchID)
            Me.columnDepartmentID = New Global.System.Data.DataColumn("DepartmentID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDepartmentID)
            Me.columnManager = New Global.System.Data.DataColumn("Manager", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnManager)
            Me.columnHireDate = New Global.System.Data.DataColumn("HireDate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHireDate)
            Me.columnCategoryID = New Global.System.Data.DataColumn("CategoryID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategoryID)
            Me.columnJobID = New Global.System.Data.DataColumn("JobID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJobID)
            Me.columnPermissionString = New Global.System.Data.DataColumn("PermissionString", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPermissionString)
            Me.columnStatus = New Global.System.Data.DataColumn("Status", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStatus)
            Me.columnAccID = New Global.System.Data.DataColumn("AccID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccID)
            Me.columnEmpImage = New Global.System.Data.DataColumn("EmpImage", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmpImage)
            Me.columnAccIDDe = New Global.System.Data.DataColumn("AccIDDe", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccIDDe)
            Me.columnAccIDE = New Global.System.Data.DataColumn("AccIDE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccIDE)
            Me.columnAccIDO = New Global.System.Data.DataColumn("AccIDO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccIDO)
            Me.columnGenderA = New Global.System.Data.DataColumn("GenderA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGenderA)
            Me.columnGenderE = New Global.System.Data.DataColumn("GenderE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGenderE)
            Me.columnQualificationNameA = New Global.System.Data.DataColumn("QualificationNameA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQualificationNameA)
            Me.columnQualificationNameE = New Global.System.Data.DataColumn("QualificationNameE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQualificationNameE)
            Me.columnCConNameArb = New Global.System.Data.DataColumn("CConNameArb", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCConNameArb)
            Me.columnCConNameEng = New Global.System.Data.DataColumn("CConNameEng", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCConNameEng)
            Me.columnStTypeNameE = New Global.System.Data.DataColumn("StTypeNameE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStTypeNameE)
            Me.columnStTypeNameA = New Global.System.Data.DataColumn("StTypeNameA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStTypeNameA)
            Me.columnReligionNameA = New Global.System.Data.DataColumn("ReligionNameA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReligionNameA)
            Me.columnReligionNameE = New Global.System.Data.DataColumn("ReligionNameE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReligionNameE)
            Me.columnMaritalStatusNameA = New Global.System.Data.DataColumn("MaritalStatusNameA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaritalStatusNameA)
            Me.columnMaritalStatusNameE = New Global.System.Data.DataColumn("MaritalStatusNameE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaritalStatusNameE)
            Me.columnJobNameA = New Global.System.Data.DataColumn("JobNameA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJobNameA)
            Me.columnJobNameE = New Global.System.Data.DataColumn("JobNameE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJobNameE)
            Me.columnJobDescription = New Global.System.Data.DataColumn("JobDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJobDescription)
            Me.columnBloodTypeName = New Global.System.Data.DataColumn("BloodTypeName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBloodTypeName)
            Me.columnBloodType = New Global.System.Data.DataColumn("BloodType", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBloodType)
            Me.columnDepartmentNameA = New Global.System.Data.DataColumn("DepartmentNameA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDepartmentNameA)
            Me.columnDepartmentNameE = New Global.System.Data.DataColumn("DepartmentNameE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDepartmentNameE)
            Me.columnActive = New Global.System.Data.DataColumn("Active", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActive)
            Me.columnProfessionsID = New Global.System.Data.DataColumn("ProfessionsID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProfessionsID)
            Me.columnBWCode = New Global.System.Data.DataColumn("BWCode", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBWCode)
            Me.columnBWBrWaName = New Global.System.Data.DataColumn("BWBrWaName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBWBrWaName)
            Me.columnNameProfessionsA = New Global.System.Data.DataColumn("NameProfessionsA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNameProfessionsA)
            Me.columnNameProfessionsE = New Global.System.Data.DataColumn("NameProfessionsE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNameProfessionsE)
            Me.columnSName = New Global.System.Data.DataColumn("SName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSName)
            Me.columnSPhone = New Global.System.Data.DataColumn("SPhone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSPhone)
            Me.columnSFax = New Global.System.Data.DataColumn("SFax", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSFax)
            Me.columnSAddress = New Global.System.Data.DataColumn("SAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSAddress)
            Me.columnNationality = New Global.System.Data.DataColumn("Nationality", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNationality)
            Me.columnSType = New Global.System.Data.DataColumn("SType", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSType)
            Me.columnBankNameA = New Global.System.Data.DataColumn("BankNameA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBankNameA)
            Me.columnChType = New Global.System.Data.DataColumn("ChType", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChType)
            Me.columnAccIDL = New Global.System.Data.DataColumn("AccIDL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAccIDL)
            Me.columnCostCenterID = New Global.System.Data.DataColumn("CostCenterID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCostCenterID)
            Me.columnTypeEm = New Global.System.Data.DataColumn("TypeEm", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTypeEm)
            Me.columnSalaryNet = New Global.System.Data.DataColumn("SalaryNet", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalaryNet)
            Me.columnEmployeeID.AllowDBNull = false
            Me.columnEmployeeCode.AllowDBNull = false
            Me.columnEmployeeCode.MaxLength = 50
            Me.columnEmployeeNameA.MaxLength = 100
            Me.columnEmployeeNameE.MaxLength = 100
            Me.columnPasswords.MaxLength = 30
            Me.columnDOBHI.MaxLength = 50
            Me.columnDOBGR.MaxLength = 50
            Me.columnMajor.MaxLength = 50
            Me.columnDependents.MaxLength = 50
            Me.columnPassportNo.MaxLength = 50
            Me.columnPassportExpires.MaxLength = 50
            Me.columnNationalNo.MaxLength = 50
            Me.columnNationalExpires.MaxLength = 50
            Me.columnResidenceNo.MaxLength = 50
            Me.columnResidenceExpires.MaxLength = 50
            Me.columnDrivingLicNo.MaxLength = 50
            Me.columnDrivingLicExpires.MaxLength = 50
            Me.columnMedicalInsurance.MaxLength = 50
            Me.columnMedicalInsExpires.MaxLength = 50
            Me.columnSocialInsurance.MaxLength = 50
            Me.columnBankName.MaxLength = 50
            Me.columnBankAccountNo.MaxLength = 50
            Me.columnAddressA.MaxLength = 100
            Me.columnAddressE.MaxLength = 100
            Me.columnPhone.MaxLength = 50
            Me.columnMobile.MaxLength = 50
            Me.columnEmail.MaxLength = 50
            Me.columnSponsorNameID.MaxLength = 100
            Me.columnSponsorPhone.MaxLength = 50
            Me.columnSponsorAddress.MaxLength = 100
            Me.columnBranchID.MaxLength = 50
            Me.columnManager.MaxLength = 50
            Me.columnHireDate.MaxLength = 50
            Me.columnJobID.MaxLength = 50
            Me.columnPermissionString.MaxLength = 1073741823
            Me.columnAccID.MaxLength = 50
            Me.columnAccIDDe.MaxLength = 50
            Me.columnAccIDE.MaxLength = 50
            Me.columnAccIDO.MaxLength = 50
            Me.columnGenderA.MaxLength = 50
            Me.columnGenderE.MaxLength = 50
            Me.columnQualificationNameA.MaxLength = 100
            Me.columnQualificationNameE.MaxLength = 100
            Me.columnCConNameArb.MaxLength = 30
            Me.columnCConNameEng.MaxLength = 30
            Me.columnStTypeNameE.MaxLength = 50
            Me.columnStTypeNameA.MaxLength = 50
            Me.columnReligionNameA.MaxLength = 100
            Me.columnReligionNameE.MaxLength = 100
            Me.columnMaritalStatusNameA.MaxLength = 100
            Me.columnMaritalStatusNameE.MaxLength = 100
            Me.columnJobNameA.MaxLength = 100
            Me.columnJobNameE.MaxLength = 100
            Me.columnJobDescription.MaxLength = 100
            Me.columnBloodTypeName.MaxLength = 50
            Me.columnDepartmentNameA.MaxLength = 100
            Me.columnDepartmentNameE.MaxLength = 100
            Me.columnActive.ReadOnly = true
            Me.columnBWBrWaName.MaxLength = 100
            Me.columnNameProfessionsA.MaxLength = 50
            Me.columnNameProfessionsE.MaxLength = 50
            Me.columnSName.MaxLength = 100
            Me.columnSPhone.MaxLength = 50
            Me.columnSFax.MaxLength = 50
            Me.columnSAddress.MaxLength = 250
            Me.columnBankNameA.MaxLength = 50
            Me.columnAccIDL.MaxLength = 50
            Me.columnSalaryNet.ReadOnly = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewViewEmployeesRow() As ViewEmployeesRow
            Return CType(Me.NewRow,ViewEmployeesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ViewEmployeesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ViewEmployeesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ViewEmployeesRowChangedEvent) Is Nothing) Then
                RaiseEvent ViewEmployeesRowChanged(Me, New ViewEmployeesRowChangeEvent(CType(e.Row,ViewEmployeesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ViewEmployeesRowChangingEvent) Is Nothing) Then
                RaiseEvent ViewEmployeesRowChanging(Me, New ViewEmployeesRowChangeEvent(CType(e.Row,ViewEmployeesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ViewEmployeesRowDeletedEvent) Is Nothing) Then
                RaiseEvent ViewEmployeesRowDeleted(Me, New ViewEmployeesRowChangeEvent(CType(e.Row,ViewEmployeesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ViewEmployeesRowDeletingEvent) Is Nothing) Then
                RaiseEvent ViewEmployeesRowDeleting(Me, New ViewEmployeesRowChangeEvent(CType(e.Row,ViewEmployeesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveViewEmployeesRow(ByVal row As ViewEmployeesRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DSReport = New DSReport
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "ViewEmployeesDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class UsersGroupsDataTable
        Inherits Global.System.Data.TypedTableBase(Of UsersGroupsRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnGroupUserNo As Global.System.Data.DataColumn
        
        Private columnGroupUserName As Global.System.Data.DataColumn
        
        Private columnGroupUserNameEng As Global.System.Data.DataColumn
        
        Private columnPermssisonString As Global.System.Data.DataColumn
        
        Private columnPermssisonStringHr As Global.System.Data.DataColumn
        
        Private columnFrmValue As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "UsersGroups"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property GroupUserNoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroupUserNo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property GroupUserNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroupUserName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property GroupUserNameEngColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroupUserNameEng
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PermssisonStringColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPermssisonString
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PermssisonStringHrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPermssisonStringHr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property FrmValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFrmValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As UsersGroupsRow
            Get
                Return CType(Me.Rows(index),UsersGroupsRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event UsersGroupsRowChanging As UsersGroupsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event UsersGroupsRowChanged As UsersGroupsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event UsersGroupsRowDeleting As UsersGroupsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event UsersGroupsRowDeleted As UsersGroupsRowChangeEventHandler
        
    End Class
    
End Class
