Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace com.welretec.testfppa
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/ElectronicInvoiceCounters")>  _
	Public Class ElectronicInvoiceStateDataProcessing
		
		Private descriptionField As String
		
		Private valueField As String
		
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
		Public Property Value() As String
			Get
				Return Me.valueField
			End Get
			Set
				Me.valueField = value
			End Set
		End Property
	End Class
End Namespace
