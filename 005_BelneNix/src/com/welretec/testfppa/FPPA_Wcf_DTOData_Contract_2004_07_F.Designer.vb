Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace com.welretec.testfppa
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO")>  _
	Public Class Auth
		
		Private customerCodeField As String
		
		Private passwordField() As Byte
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property CustomerCode() As String
			Get
				Return Me.customerCodeField
			End Get
			Set
				Me.customerCodeField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)>  _
		Public Property Password() As Byte()
			Get
				Return Me.passwordField
			End Get
			Set
				Me.passwordField = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO")>  _
	Public Class ElectronicInvoiceFilterPdf
		
		Private codiceUfficioField As String
		
		Private fileTypeField As System.Nullable(Of TipoFile)
		
		Private fileTypeFieldSpecified As Boolean
		
		Private filenameField As String
		
		Private getAttachmentsField As Boolean
		
		Private getAttachmentsFieldSpecified As Boolean
		
		Private idEsitoField As String
		
		Private idSdiField As System.Nullable(Of Long)
		
		Private idSdiFieldSpecified As Boolean
		
		Private simplifiedViewField As System.Nullable(Of Boolean)
		
		Private simplifiedViewFieldSpecified As Boolean
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property CodiceUfficio() As String
			Get
				Return Me.codiceUfficioField
			End Get
			Set
				Me.codiceUfficioField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property FileType() As System.Nullable(Of TipoFile)
			Get
				Return Me.fileTypeField
			End Get
			Set
				Me.fileTypeField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property FileTypeSpecified() As Boolean
			Get
				Return Me.fileTypeFieldSpecified
			End Get
			Set
				Me.fileTypeFieldSpecified = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property Filename() As String
			Get
				Return Me.filenameField
			End Get
			Set
				Me.filenameField = value
			End Set
		End Property
		
		Public Property GetAttachments() As Boolean
			Get
				Return Me.getAttachmentsField
			End Get
			Set
				Me.getAttachmentsField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property GetAttachmentsSpecified() As Boolean
			Get
				Return Me.getAttachmentsFieldSpecified
			End Get
			Set
				Me.getAttachmentsFieldSpecified = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property IdEsito() As String
			Get
				Return Me.idEsitoField
			End Get
			Set
				Me.idEsitoField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property IdSdi() As System.Nullable(Of Long)
			Get
				Return Me.idSdiField
			End Get
			Set
				Me.idSdiField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property IdSdiSpecified() As Boolean
			Get
				Return Me.idSdiFieldSpecified
			End Get
			Set
				Me.idSdiFieldSpecified = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property SimplifiedView() As System.Nullable(Of Boolean)
			Get
				Return Me.simplifiedViewField
			End Get
			Set
				Me.simplifiedViewField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property SimplifiedViewSpecified() As Boolean
			Get
				Return Me.simplifiedViewFieldSpecified
			End Get
			Set
				Me.simplifiedViewFieldSpecified = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO")>  _
	Public Class ElectronicInvoiceResponseFile
		
		Private contentField() As Byte
		
		Private descriptionField As String
		
		Private filenameField As String
		
		Private typeField As TipoFile
		
		Private typeFieldSpecified As Boolean
		
		<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)>  _
		Public Property Content() As Byte()
			Get
				Return Me.contentField
			End Get
			Set
				Me.contentField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property Description() As String
			Get
				Return Me.descriptionField
			End Get
			Set
				Me.descriptionField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property Filename() As String
			Get
				Return Me.filenameField
			End Get
			Set
				Me.filenameField = value
			End Set
		End Property
		
		Public Property Type() As TipoFile
			Get
				Return Me.typeField
			End Get
			Set
				Me.typeField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property TypeSpecified() As Boolean
			Get
				Return Me.typeFieldSpecified
			End Get
			Set
				Me.typeFieldSpecified = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO")>  _
	Public Class ElectronicInvoicePdfResponse
		
		Private filesField() As ElectronicInvoiceResponseFile
		
		<System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
		Public Property Files() As ElectronicInvoiceResponseFile()
			Get
				Return Me.filesField
			End Get
			Set
				Me.filesField = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO")>  _
	Public Class PassiveInvoiceUploadDto
		
		Private endImportDateField As System.Nullable(Of Date)
		
		Private endImportDateFieldSpecified As Boolean
		
		Private errorMessageField As String
		
		Private idSdiField As System.Nullable(Of Long)
		
		Private idSdiFieldSpecified As Boolean
		
		Private invoiceFileNameField As String
		
		Private metaDatoFileNameField As String
		
		Private outComeField As ePassiveInvoiceUploadState
		
		Private outComeFieldSpecified As Boolean
		
		Private outComeDescriptionField As String
		
		Private startUploadDateField As System.Nullable(Of Date)
		
		Private startUploadDateFieldSpecified As Boolean
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property EndImportDate() As System.Nullable(Of Date)
			Get
				Return Me.endImportDateField
			End Get
			Set
				Me.endImportDateField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property EndImportDateSpecified() As Boolean
			Get
				Return Me.endImportDateFieldSpecified
			End Get
			Set
				Me.endImportDateFieldSpecified = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property ErrorMessage() As String
			Get
				Return Me.errorMessageField
			End Get
			Set
				Me.errorMessageField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property IdSdi() As System.Nullable(Of Long)
			Get
				Return Me.idSdiField
			End Get
			Set
				Me.idSdiField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property IdSdiSpecified() As Boolean
			Get
				Return Me.idSdiFieldSpecified
			End Get
			Set
				Me.idSdiFieldSpecified = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property InvoiceFileName() As String
			Get
				Return Me.invoiceFileNameField
			End Get
			Set
				Me.invoiceFileNameField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property MetaDatoFileName() As String
			Get
				Return Me.metaDatoFileNameField
			End Get
			Set
				Me.metaDatoFileNameField = value
			End Set
		End Property
		
		Public Property OutCome() As ePassiveInvoiceUploadState
			Get
				Return Me.outComeField
			End Get
			Set
				Me.outComeField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property OutComeSpecified() As Boolean
			Get
				Return Me.outComeFieldSpecified
			End Get
			Set
				Me.outComeFieldSpecified = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property OutComeDescription() As String
			Get
				Return Me.outComeDescriptionField
			End Get
			Set
				Me.outComeDescriptionField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property StartUploadDate() As System.Nullable(Of Date)
			Get
				Return Me.startUploadDateField
			End Get
			Set
				Me.startUploadDateField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property StartUploadDateSpecified() As Boolean
			Get
				Return Me.startUploadDateFieldSpecified
			End Get
			Set
				Me.startUploadDateFieldSpecified = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO")>  _
	Public Class PassiveInvoiceUploadResponse
		
		Private errorMessageField As String
		
		Private fileDataField() As PassiveInvoiceUploadDto
		
		Private outComeField As ePassiveInvoiceUploadState
		
		Private outComeFieldSpecified As Boolean
		
		Private outComeDescriptionField As String
		
		Private uploadIdField As String
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property ErrorMessage() As String
			Get
				Return Me.errorMessageField
			End Get
			Set
				Me.errorMessageField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
		Public Property FileData() As PassiveInvoiceUploadDto()
			Get
				Return Me.fileDataField
			End Get
			Set
				Me.fileDataField = value
			End Set
		End Property
		
		Public Property OutCome() As ePassiveInvoiceUploadState
			Get
				Return Me.outComeField
			End Get
			Set
				Me.outComeField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property OutComeSpecified() As Boolean
			Get
				Return Me.outComeFieldSpecified
			End Get
			Set
				Me.outComeFieldSpecified = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property OutComeDescription() As String
			Get
				Return Me.outComeDescriptionField
			End Get
			Set
				Me.outComeDescriptionField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property UploadId() As String
			Get
				Return Me.uploadIdField
			End Get
			Set
				Me.uploadIdField = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO")>  _
	Public Class PassiveInvoiceUploadLimit
		
		Private maxFilesCountField As System.Nullable(Of Integer)
		
		Private maxFilesCountFieldSpecified As Boolean
		
		Private maxZipSizeKBField As System.Nullable(Of Long)
		
		Private maxZipSizeKBFieldSpecified As Boolean
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property MaxFilesCount() As System.Nullable(Of Integer)
			Get
				Return Me.maxFilesCountField
			End Get
			Set
				Me.maxFilesCountField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property MaxFilesCountSpecified() As Boolean
			Get
				Return Me.maxFilesCountFieldSpecified
			End Get
			Set
				Me.maxFilesCountFieldSpecified = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property MaxZipSizeKB() As System.Nullable(Of Long)
			Get
				Return Me.maxZipSizeKBField
			End Get
			Set
				Me.maxZipSizeKBField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property MaxZipSizeKBSpecified() As Boolean
			Get
				Return Me.maxZipSizeKBFieldSpecified
			End Get
			Set
				Me.maxZipSizeKBFieldSpecified = value
			End Set
		End Property
	End Class
End Namespace
