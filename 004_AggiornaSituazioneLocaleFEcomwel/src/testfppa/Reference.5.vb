Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace testfppa
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0")>  _
    Public Enum StatoEsitiEnum
        
        '''<remarks/>
        NessunEsito
        
        '''<remarks/>
        Accettata
        
        '''<remarks/>
        Rifiutata
        
        '''<remarks/>
        ScartoEsito
        
        '''<remarks/>
        DecorrenzaTermini
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0")>  _
    Public Enum StatoArchiviazioneEnum
        
        '''<remarks/>
        DaArchiviare
        
        '''<remarks/>
        InArchiviazione
        
        '''<remarks/>
        Archiviato
        
        '''<remarks/>
        Errore
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0")>  _
    Public Enum CanaleSdiEnum
        
        '''<remarks/>
        PEC
        
        '''<remarks/>
        SDICoop
        
        '''<remarks/>
        SPCoop
        
        '''<remarks/>
        SDIFTP
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0")>  _
    Public Enum TipoEsitoCommittenteEnum
        
        '''<remarks/>
        EC01
        
        '''<remarks/>
        EC02
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0")>  _
    Public Enum TipoEsitoFatturaEnum
        
        '''<remarks/>
        RC
        
        '''<remarks/>
        NS
        
        '''<remarks/>
        MC
        
        '''<remarks/>
        NE
        
        '''<remarks/>
        MT
        
        '''<remarks/>
        EC
        
        '''<remarks/>
        SE
        
        '''<remarks/>
        DT
        
        '''<remarks/>
        AT
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0")>  _
    Public Enum StatoProtocolloEnum
        
        '''<remarks/>
        NonProtocollata
        
        '''<remarks/>
        Protocollata
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0")>  _
    Public Enum StatoRegistrazioneEnum
        
        '''<remarks/>
        NonRegistrata
        
        '''<remarks/>
        Registrata
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0")>  _
    Public Enum StateDataProcessingEnum
        
        '''<remarks/>
        DaElaborare
        
        '''<remarks/>
        Elaborata
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://zalvovo.it/FatturaPassivaPA/DTO/V1.0")>  _
    Public Enum ResponseType
        
        '''<remarks/>
        Success
        
        '''<remarks/>
        Failure
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO")>  _
    Public Enum TipoFile
        
        '''<remarks/>
        Fattura
        
        '''<remarks/>
        Esito
        
        '''<remarks/>
        Allegato
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO")>  _
    Public Enum ePassiveInvoiceUploadState
        
        '''<remarks/>
        Caricato
        
        '''<remarks/>
        InElaborazione
        
        '''<remarks/>
        Importato
        
        '''<remarks/>
        Scartato
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/FPPA.Wcf.DTO")>  _
    Public Enum RequestLegalStorageHistoryState
        
        '''<remarks/>
        InAttesa
        
        '''<remarks/>
        InLavorazione
        
        '''<remarks/>
        Completata
        
        '''<remarks/>
        Errore
    End Enum
End Namespace
