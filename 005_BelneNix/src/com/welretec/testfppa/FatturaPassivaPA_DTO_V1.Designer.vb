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
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0")>  _
	Public Class ElectronicInvoiceState
		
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
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0")>  _
	Public Class Autorizzazione
		
		Private codiciIpaAutorizzatiLetturaField() As String
		
		Private codiciIpaAutorizzatiScritturaField() As String
		
		<System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays"),  _
		 System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
		Public Property CodiciIpaAutorizzatiLettura() As String()
			Get
				Return Me.codiciIpaAutorizzatiLetturaField
			End Get
			Set
				Me.codiciIpaAutorizzatiLetturaField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true),  _
		 System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")>  _
		Public Property CodiciIpaAutorizzatiScrittura() As String()
			Get
				Return Me.codiciIpaAutorizzatiScritturaField
			End Get
			Set
				Me.codiciIpaAutorizzatiScritturaField = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0")>  _
	Public Class Fattura
		
		Private datiFatturaField As DatiFattura
		
		Private fileFatturaField() As Byte
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property DatiFattura() As DatiFattura
			Get
				Return Me.datiFatturaField
			End Get
			Set
				Me.datiFatturaField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true)>  _
		Public Property FileFattura() As Byte()
			Get
				Return Me.fileFatturaField
			End Get
			Set
				Me.fileFatturaField = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0")>  _
	Public Class GetFattureRequest
		
		Private dataFineField As System.Nullable(Of Date)
		
		Private dataFineFieldSpecified As Boolean
		
		Private dataInizioField As System.Nullable(Of Date)
		
		Private dataInizioFieldSpecified As Boolean
		
		Private dataProtocolloFineField As System.Nullable(Of Date)
		
		Private dataProtocolloFineFieldSpecified As Boolean
		
		Private dataProtocolloInizioField As System.Nullable(Of Date)
		
		Private dataProtocolloInizioFieldSpecified As Boolean
		
		Private dataRegistrazioneFineField As System.Nullable(Of Date)
		
		Private dataRegistrazioneFineFieldSpecified As Boolean
		
		Private dataRegistrazioneInizioField As System.Nullable(Of Date)
		
		Private dataRegistrazioneInizioFieldSpecified As Boolean
		
		Private numeroProtocolloField As String
		
		Private numeroRegistrazioneField As String
		
		Private sezionaleField As String
		
		Private statoArchiviazioneField As System.Nullable(Of StatoArchiviazioneEnum)
		
		Private statoArchiviazioneFieldSpecified As Boolean
		
		Private statoEsitiField As System.Nullable(Of StatoEsitiEnum)
		
		Private statoEsitiFieldSpecified As Boolean
		
		Private statoProtocolloField As StatoProtocolloEnum
		
		Private statoProtocolloFieldSpecified As Boolean
		
		Private statoRegistrazioneField As StatoRegistrazioneEnum
		
		Private statoRegistrazioneFieldSpecified As Boolean
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property DataFine() As System.Nullable(Of Date)
			Get
				Return Me.dataFineField
			End Get
			Set
				Me.dataFineField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property DataFineSpecified() As Boolean
			Get
				Return Me.dataFineFieldSpecified
			End Get
			Set
				Me.dataFineFieldSpecified = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property DataInizio() As System.Nullable(Of Date)
			Get
				Return Me.dataInizioField
			End Get
			Set
				Me.dataInizioField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property DataInizioSpecified() As Boolean
			Get
				Return Me.dataInizioFieldSpecified
			End Get
			Set
				Me.dataInizioFieldSpecified = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property DataProtocolloFine() As System.Nullable(Of Date)
			Get
				Return Me.dataProtocolloFineField
			End Get
			Set
				Me.dataProtocolloFineField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property DataProtocolloFineSpecified() As Boolean
			Get
				Return Me.dataProtocolloFineFieldSpecified
			End Get
			Set
				Me.dataProtocolloFineFieldSpecified = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property DataProtocolloInizio() As System.Nullable(Of Date)
			Get
				Return Me.dataProtocolloInizioField
			End Get
			Set
				Me.dataProtocolloInizioField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property DataProtocolloInizioSpecified() As Boolean
			Get
				Return Me.dataProtocolloInizioFieldSpecified
			End Get
			Set
				Me.dataProtocolloInizioFieldSpecified = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property DataRegistrazioneFine() As System.Nullable(Of Date)
			Get
				Return Me.dataRegistrazioneFineField
			End Get
			Set
				Me.dataRegistrazioneFineField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property DataRegistrazioneFineSpecified() As Boolean
			Get
				Return Me.dataRegistrazioneFineFieldSpecified
			End Get
			Set
				Me.dataRegistrazioneFineFieldSpecified = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property DataRegistrazioneInizio() As System.Nullable(Of Date)
			Get
				Return Me.dataRegistrazioneInizioField
			End Get
			Set
				Me.dataRegistrazioneInizioField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property DataRegistrazioneInizioSpecified() As Boolean
			Get
				Return Me.dataRegistrazioneInizioFieldSpecified
			End Get
			Set
				Me.dataRegistrazioneInizioFieldSpecified = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property NumeroProtocollo() As String
			Get
				Return Me.numeroProtocolloField
			End Get
			Set
				Me.numeroProtocolloField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property NumeroRegistrazione() As String
			Get
				Return Me.numeroRegistrazioneField
			End Get
			Set
				Me.numeroRegistrazioneField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property Sezionale() As String
			Get
				Return Me.sezionaleField
			End Get
			Set
				Me.sezionaleField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property StatoArchiviazione() As System.Nullable(Of StatoArchiviazioneEnum)
			Get
				Return Me.statoArchiviazioneField
			End Get
			Set
				Me.statoArchiviazioneField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property StatoArchiviazioneSpecified() As Boolean
			Get
				Return Me.statoArchiviazioneFieldSpecified
			End Get
			Set
				Me.statoArchiviazioneFieldSpecified = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property StatoEsiti() As System.Nullable(Of StatoEsitiEnum)
			Get
				Return Me.statoEsitiField
			End Get
			Set
				Me.statoEsitiField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property StatoEsitiSpecified() As Boolean
			Get
				Return Me.statoEsitiFieldSpecified
			End Get
			Set
				Me.statoEsitiFieldSpecified = value
			End Set
		End Property
		
		Public Property StatoProtocollo() As StatoProtocolloEnum
			Get
				Return Me.statoProtocolloField
			End Get
			Set
				Me.statoProtocolloField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property StatoProtocolloSpecified() As Boolean
			Get
				Return Me.statoProtocolloFieldSpecified
			End Get
			Set
				Me.statoProtocolloFieldSpecified = value
			End Set
		End Property
		
		Public Property StatoRegistrazione() As StatoRegistrazioneEnum
			Get
				Return Me.statoRegistrazioneField
			End Get
			Set
				Me.statoRegistrazioneField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property StatoRegistrazioneSpecified() As Boolean
			Get
				Return Me.statoRegistrazioneFieldSpecified
			End Get
			Set
				Me.statoRegistrazioneFieldSpecified = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0")>  _
	Public Class GetElectronicInvoicesFilter
		
		Private codiceUfficioField As String
		
		Private endDateField As System.Nullable(Of Date)
		
		Private endDateFieldSpecified As Boolean
		
		Private startDateField As System.Nullable(Of Date)
		
		Private startDateFieldSpecified As Boolean
		
		Private stateDataProcessingField As System.Nullable(Of StateDataProcessingEnum)
		
		Private stateDataProcessingFieldSpecified As Boolean
		
		Private requestField As GetFattureRequest
		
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
		Public Property EndDate() As System.Nullable(Of Date)
			Get
				Return Me.endDateField
			End Get
			Set
				Me.endDateField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property EndDateSpecified() As Boolean
			Get
				Return Me.endDateFieldSpecified
			End Get
			Set
				Me.endDateFieldSpecified = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property StartDate() As System.Nullable(Of Date)
			Get
				Return Me.startDateField
			End Get
			Set
				Me.startDateField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property StartDateSpecified() As Boolean
			Get
				Return Me.startDateFieldSpecified
			End Get
			Set
				Me.startDateFieldSpecified = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property StateDataProcessing() As System.Nullable(Of StateDataProcessingEnum)
			Get
				Return Me.stateDataProcessingField
			End Get
			Set
				Me.stateDataProcessingField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property StateDataProcessingSpecified() As Boolean
			Get
				Return Me.stateDataProcessingFieldSpecified
			End Get
			Set
				Me.stateDataProcessingFieldSpecified = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
		Public Property request() As GetFattureRequest
			Get
				Return Me.requestField
			End Get
			Set
				Me.requestField = value
			End Set
		End Property
	End Class
End Namespace
