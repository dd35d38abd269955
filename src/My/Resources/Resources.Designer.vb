Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("norvoRia.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property strAC() As String
            Get
                Return ResourceManager.GetString("strAC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strACCESSDENIED() As String
            Get
                Return ResourceManager.GetString("strACCESSDENIED", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strALL() As String
            Get
                Return ResourceManager.GetString("strALL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strALLFILES() As String
            Get
                Return ResourceManager.GetString("strALLFILES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strALLFILESDELETED() As String
            Get
                Return ResourceManager.GetString("strALLFILESDELETED", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strALTERNATIVECOMMAND() As String
            Get
                Return ResourceManager.GetString("strALTERNATIVECOMMAND", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strANDSETASCURRENT() As String
            Get
                Return ResourceManager.GetString("strANDSETASCURRENT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strAREA() As String
            Get
                Return ResourceManager.GetString("strAREA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strAUTOROTATION() As String
            Get
                Return ResourceManager.GetString("strAUTOROTATION", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strBIT() As String
            Get
                Return ResourceManager.GetString("strBIT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strBLUE() As String
            Get
                Return ResourceManager.GetString("strBLUE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCANCEL() As String
            Get
                Return ResourceManager.GetString("strCANCEL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCANNOTCOMPARE() As String
            Get
                Return ResourceManager.GetString("strCANNOTCOMPARE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCENTER() As String
            Get
                Return ResourceManager.GetString("strCENTER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCENTERONPAGE() As String
            Get
                Return ResourceManager.GetString("strCENTERONPAGE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCENTIMETER() As String
            Get
                Return ResourceManager.GetString("strCENTIMETER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCLOSECOMPAREFILE() As String
            Get
                Return ResourceManager.GetString("strCLOSECOMPAREFILE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCLOSEPLOTFILE() As String
            Get
                Return ResourceManager.GetString("strCLOSEPLOTFILE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCLOSEVIEWER() As String
            Get
                Return ResourceManager.GetString("strCLOSEVIEWER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCOLOR() As String
            Get
                Return ResourceManager.GetString("strCOLOR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCOLORDEPTH() As String
            Get
                Return ResourceManager.GetString("strCOLORDEPTH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCOLORSCHEME() As String
            Get
                Return ResourceManager.GetString("strCOLORSCHEME", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCOMMANDLINEERROR() As String
            Get
                Return ResourceManager.GetString("strCOMMANDLINEERROR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCOMPANYLICENSE() As String
            Get
                Return ResourceManager.GetString("strCOMPANYLICENSE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCOMPAREFILE() As String
            Get
                Return ResourceManager.GetString("strCOMPAREFILE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCOMPLETED() As String
            Get
                Return ResourceManager.GetString("strCOMPLETED", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCONTACTSUPPORT() As String
            Get
                Return ResourceManager.GetString("strCONTACTSUPPORT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCONTAINSRASTER() As String
            Get
                Return ResourceManager.GetString("strCONTAINSRASTER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCONVERSIONOPTIONS() As String
            Get
                Return ResourceManager.GetString("strCONVERSIONOPTIONS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCONVERT() As String
            Get
                Return ResourceManager.GetString("strCONVERT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCOPIES() As String
            Get
                Return ResourceManager.GetString("strCOPIES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCOPY() As String
            Get
                Return ResourceManager.GetString("strCOPY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCOPYTOCLIPBOARD() As String
            Get
                Return ResourceManager.GetString("strCOPYTOCLIPBOARD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCOULDNOTBECREATED() As String
            Get
                Return ResourceManager.GetString("strCOULDNOTBECREATED", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCREATE() As String
            Get
                Return ResourceManager.GetString("strCREATE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCREATEFOLDER() As String
            Get
                Return ResourceManager.GetString("strCREATEFOLDER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCREATELOGFILE() As String
            Get
                Return ResourceManager.GetString("strCREATELOGFILE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCREATEOUTPUTRECORD() As String
            Get
                Return ResourceManager.GetString("strCREATEOUTPUTRECORD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCURRENT() As String
            Get
                Return ResourceManager.GetString("strCURRENT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCURRENTFILEINFO() As String
            Get
                Return ResourceManager.GetString("strCURRENTFILEINFO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCURRENTFILESELECTION() As String
            Get
                Return ResourceManager.GetString("strCURRENTFILESELECTION", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strCURRENTPENSETTINGSFILE() As String
            Get
                Return ResourceManager.GetString("strCURRENTPENSETTINGSFILE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strDASH() As String
            Get
                Return ResourceManager.GetString("strDASH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strDASHDOT() As String
            Get
                Return ResourceManager.GetString("strDASHDOT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strDASHDOTDOT() As String
            Get
                Return ResourceManager.GetString("strDASHDOTDOT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strDATE() As String
            Get
                Return ResourceManager.GetString("strDATE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strDAYSLEFT() As String
            Get
                Return ResourceManager.GetString("strDAYSLEFT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strDEFAULT() As String
            Get
                Return ResourceManager.GetString("strDEFAULT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strDELETEFILELIST() As String
            Get
                Return ResourceManager.GetString("strDELETEFILELIST", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strDELETEFILESFROMLIST() As String
            Get
                Return ResourceManager.GetString("strDELETEFILESFROMLIST", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strDELETEFILESINFOLDER() As String
            Get
                Return ResourceManager.GetString("strDELETEFILESINFOLDER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strDELETELOGFILE() As String
            Get
                Return ResourceManager.GetString("strDELETELOGFILE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strDIFFERENTNUMBEROFPAGES() As String
            Get
                Return ResourceManager.GetString("strDIFFERENTNUMBEROFPAGES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strDISPLAY() As String
            Get
                Return ResourceManager.GetString("strDISPLAY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strDISTANCE() As String
            Get
                Return ResourceManager.GetString("strDISTANCE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strDOT() As String
            Get
                Return ResourceManager.GetString("strDOT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strDPI() As String
            Get
                Return ResourceManager.GetString("strDPI", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strDRAGANDDROP() As String
            Get
                Return ResourceManager.GetString("strDRAGANDDROP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strDRAWINGAREA() As String
            Get
                Return ResourceManager.GetString("strDRAWINGAREA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strDRAWINGSIZE() As String
            Get
                Return ResourceManager.GetString("strDRAWINGSIZE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strDXFNOTE() As String
            Get
                Return ResourceManager.GetString("strDXFNOTE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strEDIT() As String
            Get
                Return ResourceManager.GetString("strEDIT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strEDITSETTINGSFORPEN() As String
            Get
                Return ResourceManager.GetString("strEDITSETTINGSFORPEN", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strENTERNAMEKEY() As String
            Get
                Return ResourceManager.GetString("strENTERNAMEKEY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strERROR() As String
            Get
                Return ResourceManager.GetString("strERROR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strERRORPROGRAMSTART() As String
            Get
                Return ResourceManager.GetString("strERRORPROGRAMSTART", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strERRORS() As String
            Get
                Return ResourceManager.GetString("strERRORS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strEVALUATION() As String
            Get
                Return ResourceManager.GetString("strEVALUATION", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strEXAMPLE() As String
            Get
                Return ResourceManager.GetString("strEXAMPLE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strEXAMPLEKEY() As String
            Get
                Return ResourceManager.GetString("strEXAMPLEKEY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strEXAMPLENAME() As String
            Get
                Return ResourceManager.GetString("strEXAMPLENAME", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strEXIT() As String
            Get
                Return ResourceManager.GetString("strEXIT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strEXITFOLDERWATCH() As String
            Get
                Return ResourceManager.GetString("strEXITFOLDERWATCH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strEXPIRED() As String
            Get
                Return ResourceManager.GetString("strEXPIRED", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strEXPORTFOLDEROPTIONS() As String
            Get
                Return ResourceManager.GetString("strEXPORTFOLDEROPTIONS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strEXPORTFORMAT() As String
            Get
                Return ResourceManager.GetString("strEXPORTFORMAT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strEXPORTOPTIONS() As String
            Get
                Return ResourceManager.GetString("strEXPORTOPTIONS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strEXPORTPLOTFLE() As String
            Get
                Return ResourceManager.GetString("strEXPORTPLOTFLE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strFAVORITES() As String
            Get
                Return ResourceManager.GetString("strFAVORITES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strFAVORITESADD() As String
            Get
                Return ResourceManager.GetString("strFAVORITESADD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strFAVORITESDELETE() As String
            Get
                Return ResourceManager.GetString("strFAVORITESDELETE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strFAVORITESEXISTSALREADY() As String
            Get
                Return ResourceManager.GetString("strFAVORITESEXISTSALREADY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strFAVORITESEXISTSNOT() As String
            Get
                Return ResourceManager.GetString("strFAVORITESEXISTSNOT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strFAVORITESREMOVE() As String
            Get
                Return ResourceManager.GetString("strFAVORITESREMOVE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strFEET() As String
            Get
                Return ResourceManager.GetString("strFEET", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strFILE() As String
            Get
                Return ResourceManager.GetString("strFILE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strFILEACCESSDENIED() As String
            Get
                Return ResourceManager.GetString("strFILEACCESSDENIED", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strFILEALREADYEXISTS() As String
            Get
                Return ResourceManager.GetString("strFILEALREADYEXISTS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strFILEDELETED() As String
            Get
                Return ResourceManager.GetString("strFILEDELETED", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strFILEFILTER() As String
            Get
                Return ResourceManager.GetString("strFILEFILTER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strFILENAME() As String
            Get
                Return ResourceManager.GetString("strFILENAME", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strFILENOTFOUND() As String
            Get
                Return ResourceManager.GetString("strFILENOTFOUND", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strFILESELECTIONINFO() As String
            Get
                Return ResourceManager.GetString("strFILESELECTIONINFO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strFILESINFOLDER() As String
            Get
                Return ResourceManager.GetString("strFILESINFOLDER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strFILESIZE() As String
            Get
                Return ResourceManager.GetString("strFILESIZE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strFILTER1() As String
            Get
                Return ResourceManager.GetString("strFILTER1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strFILTER2() As String
            Get
                Return ResourceManager.GetString("strFILTER2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strFITTOPAGE() As String
            Get
                Return ResourceManager.GetString("strFITTOPAGE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strFLIP() As String
            Get
                Return ResourceManager.GetString("strFLIP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strFOLDER() As String
            Get
                Return ResourceManager.GetString("strFOLDER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strFOLDERNOTFOUND() As String
            Get
                Return ResourceManager.GetString("strFOLDERNOTFOUND", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strFOLDERWATCH() As String
            Get
                Return ResourceManager.GetString("strFOLDERWATCH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strGENERALOPTIONS() As String
            Get
                Return ResourceManager.GetString("strGENERALOPTIONS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strGRAYSCALE() As String
            Get
                Return ResourceManager.GetString("strGRAYSCALE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strHELP() As String
            Get
                Return ResourceManager.GetString("strHELP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strHOMEPAGE() As String
            Get
                Return ResourceManager.GetString("strHOMEPAGE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strHOMEPAGEANDORDER() As String
            Get
                Return ResourceManager.GetString("strHOMEPAGEANDORDER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strIMPERIAL() As String
            Get
                Return ResourceManager.GetString("strIMPERIAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strIN() As String
            Get
                Return ResourceManager.GetString("strIN", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strINCH() As String
            Get
                Return ResourceManager.GetString("strINCH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strINFO() As String
            Get
                Return ResourceManager.GetString("strINFO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strINFORMATION() As String
            Get
                Return ResourceManager.GetString("strINFORMATION", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strISONLYAVAILABLEIN() As String
            Get
                Return ResourceManager.GetString("strISONLYAVAILABLEIN", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strKEEPCURRENTFILESELECTION() As String
            Get
                Return ResourceManager.GetString("strKEEPCURRENTFILESELECTION", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strKEYINVALID() As String
            Get
                Return ResourceManager.GetString("strKEYINVALID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strKEYVALID() As String
            Get
                Return ResourceManager.GetString("strKEYVALID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strLANDSCAPE() As String
            Get
                Return ResourceManager.GetString("strLANDSCAPE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strLEFT() As String
            Get
                Return ResourceManager.GetString("strLEFT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strLICENSEOWNERKEY() As String
            Get
                Return ResourceManager.GetString("strLICENSEOWNERKEY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strLICENSEOWNERNAME() As String
            Get
                Return ResourceManager.GetString("strLICENSEOWNERNAME", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strLICENSETYPE() As String
            Get
                Return ResourceManager.GetString("strLICENSETYPE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strLISTVIEWMODE() As String
            Get
                Return ResourceManager.GetString("strLISTVIEWMODE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strLOAD() As String
            Get
                Return ResourceManager.GetString("strLOAD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strLOADEMBEDDEDRASTER() As String
            Get
                Return ResourceManager.GetString("strLOADEMBEDDEDRASTER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strMAXLICENSEKEY() As String
            Get
                Return ResourceManager.GetString("strMAXLICENSEKEY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strMEASURE() As String
            Get
                Return ResourceManager.GetString("strMEASURE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strMEASUREPENWEIGHT() As String
            Get
                Return ResourceManager.GetString("strMEASUREPENWEIGHT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strMETER() As String
            Get
                Return ResourceManager.GetString("strMETER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strMETRIC() As String
            Get
                Return ResourceManager.GetString("strMETRIC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strMILLIMETER() As String
            Get
                Return ResourceManager.GetString("strMILLIMETER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strMIRROR() As String
            Get
                Return ResourceManager.GetString("strMIRROR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strMONOCHROME() As String
            Get
                Return ResourceManager.GetString("strMONOCHROME", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strNAME() As String
            Get
                Return ResourceManager.GetString("strNAME", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strNEWVERSION() As String
            Get
                Return ResourceManager.GetString("strNEWVERSION", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strNEXTPAGE() As String
            Get
                Return ResourceManager.GetString("strNEXTPAGE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strNO() As String
            Get
                Return ResourceManager.GetString("strNO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strNOFILES() As String
            Get
                Return ResourceManager.GetString("strNOFILES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strNOFILESFOUNDINFOLDER() As String
            Get
                Return ResourceManager.GetString("strNOFILESFOUNDINFOLDER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strNOFILESSELECTED() As String
            Get
                Return ResourceManager.GetString("strNOFILESSELECTED", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strNOFURTHEROPTIONSAVAILABLE() As String
            Get
                Return ResourceManager.GetString("strNOFURTHEROPTIONSAVAILABLE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strNOPLOTFILE() As String
            Get
                Return ResourceManager.GetString("strNOPLOTFILE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strNOTAVALIDPENSETTINGSFILE() As String
            Get
                Return ResourceManager.GetString("strNOTAVALIDPENSETTINGSFILE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strNOTDEFINED() As String
            Get
                Return ResourceManager.GetString("strNOTDEFINED", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strNOVALIDSCALE() As String
            Get
                Return ResourceManager.GetString("strNOVALIDSCALE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strNUMBEROFCOPIES() As String
            Get
                Return ResourceManager.GetString("strNUMBEROFCOPIES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strOFF() As String
            Get
                Return ResourceManager.GetString("strOFF", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strOFFICE() As String
            Get
                Return ResourceManager.GetString("strOFFICE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strOK() As String
            Get
                Return ResourceManager.GetString("strOK", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strON() As String
            Get
                Return ResourceManager.GetString("strON", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strONLYSHOWPENSUSEDINDRAWING() As String
            Get
                Return ResourceManager.GetString("strONLYSHOWPENSUSEDINDRAWING", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strONLYSHOWPLOTFILES() As String
            Get
                Return ResourceManager.GetString("strONLYSHOWPLOTFILES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strOPENCOMPAREFILE() As String
            Get
                Return ResourceManager.GetString("strOPENCOMPAREFILE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strOPENEXPLORER() As String
            Get
                Return ResourceManager.GetString("strOPENEXPLORER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strOPENFILEINNEWWINDOW() As String
            Get
                Return ResourceManager.GetString("strOPENFILEINNEWWINDOW", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strOPENFILEINPLOTVIEWER() As String
            Get
                Return ResourceManager.GetString("strOPENFILEINPLOTVIEWER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strOPENFOLDER() As String
            Get
                Return ResourceManager.GetString("strOPENFOLDER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strOPENHOMEPAGE() As String
            Get
                Return ResourceManager.GetString("strOPENHOMEPAGE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strOPENLOGFILE() As String
            Get
                Return ResourceManager.GetString("strOPENLOGFILE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strOPENPLOTFILE() As String
            Get
                Return ResourceManager.GetString("strOPENPLOTFILE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strOPTIONS() As String
            Get
                Return ResourceManager.GetString("strOPTIONS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strORIENTATION() As String
            Get
                Return ResourceManager.GetString("strORIENTATION", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strOUT() As String
            Get
                Return ResourceManager.GetString("strOUT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strOUTPUTDEVICE() As String
            Get
                Return ResourceManager.GetString("strOUTPUTDEVICE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strOUTPUTMODE() As String
            Get
                Return ResourceManager.GetString("strOUTPUTMODE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strOUTPUTRECORD() As String
            Get
                Return ResourceManager.GetString("strOUTPUTRECORD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strOVERWRITE() As String
            Get
                Return ResourceManager.GetString("strOVERWRITE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strPAGE() As String
            Get
                Return ResourceManager.GetString("strPAGE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strPAN() As String
            Get
                Return ResourceManager.GetString("strPAN", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strPAPERSIZE() As String
            Get
                Return ResourceManager.GetString("strPAPERSIZE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strPC() As String
            Get
                Return ResourceManager.GetString("strPC", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strPEN() As String
            Get
                Return ResourceManager.GetString("strPEN", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strPENTABLE() As String
            Get
                Return ResourceManager.GetString("strPENTABLE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strPERSONALPENSETTINGS() As String
            Get
                Return ResourceManager.GetString("strPERSONALPENSETTINGS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strPLEASENOTE() As String
            Get
                Return ResourceManager.GetString("strPLEASENOTE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strPLOTCONVERTER() As String
            Get
                Return ResourceManager.GetString("strPLOTCONVERTER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strPLOTMANAGER() As String
            Get
                Return ResourceManager.GetString("strPLOTMANAGER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strPLOTTER() As String
            Get
                Return ResourceManager.GetString("strPLOTTER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strPLOTVIEWER() As String
            Get
                Return ResourceManager.GetString("strPLOTVIEWER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strPM() As String
            Get
                Return ResourceManager.GetString("strPM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strPORTRAIT() As String
            Get
                Return ResourceManager.GetString("strPORTRAIT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strPOSTER() As String
            Get
                Return ResourceManager.GetString("strPOSTER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strPPS() As String
            Get
                Return ResourceManager.GetString("strPPS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strPREFIX() As String
            Get
                Return ResourceManager.GetString("strPREFIX", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strPREVIEW() As String
            Get
                Return ResourceManager.GetString("strPREVIEW", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strPREVIOUSPAGE() As String
            Get
                Return ResourceManager.GetString("strPREVIOUSPAGE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strPRINT() As String
            Get
                Return ResourceManager.GetString("strPRINT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strPRINTERDIALOG() As String
            Get
                Return ResourceManager.GetString("strPRINTERDIALOG", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strPRINTERNOTFOUND() As String
            Get
                Return ResourceManager.GetString("strPRINTERNOTFOUND", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strPRINTOPTIONS() As String
            Get
                Return ResourceManager.GetString("strPRINTOPTIONS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strPROGRAM() As String
            Get
                Return ResourceManager.GetString("strPROGRAM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strQUESTIONMARK() As String
            Get
                Return ResourceManager.GetString("strQUESTIONMARK", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strREADFILELIST() As String
            Get
                Return ResourceManager.GetString("strREADFILELIST", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strRECORDNOTE() As String
            Get
                Return ResourceManager.GetString("strRECORDNOTE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strREDMARKEDFILES() As String
            Get
                Return ResourceManager.GetString("strREDMARKEDFILES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strREFRESHFILELIST() As String
            Get
                Return ResourceManager.GetString("strREFRESHFILELIST", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strREGISTEREDTO() As String
            Get
                Return ResourceManager.GetString("strREGISTEREDTO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strRELOAD() As String
            Get
                Return ResourceManager.GetString("strRELOAD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strRESET() As String
            Get
                Return ResourceManager.GetString("strRESET", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strRESOLUTION() As String
            Get
                Return ResourceManager.GetString("strRESOLUTION", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strRIGHT() As String
            Get
                Return ResourceManager.GetString("strRIGHT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strROTATION() As String
            Get
                Return ResourceManager.GetString("strROTATION", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSAMEFOLDER() As String
            Get
                Return ResourceManager.GetString("strSAMEFOLDER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSAVE() As String
            Get
                Return ResourceManager.GetString("strSAVE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSAVEAS() As String
            Get
                Return ResourceManager.GetString("strSAVEAS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSAVED() As String
            Get
                Return ResourceManager.GetString("strSAVED", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSAVEFILELIST() As String
            Get
                Return ResourceManager.GetString("strSAVEFILELIST", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSAVEFILESWITHERRORMESSAGE() As String
            Get
                Return ResourceManager.GetString("strSAVEFILESWITHERRORMESSAGE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSAVEPROCESSEDFILES() As String
            Get
                Return ResourceManager.GetString("strSAVEPROCESSEDFILES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSCALE() As String
            Get
                Return ResourceManager.GetString("strSCALE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSELECTEDFILES() As String
            Get
                Return ResourceManager.GetString("strSELECTEDFILES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSELECTEDPLOTFILES() As String
            Get
                Return ResourceManager.GetString("strSELECTEDPLOTFILES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSELECTFOLDERTOWATCH() As String
            Get
                Return ResourceManager.GetString("strSELECTFOLDERTOWATCH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSELECTFOLDERWITHPLOTFILES() As String
            Get
                Return ResourceManager.GetString("strSELECTFOLDERWITHPLOTFILES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSELECTPOINT() As String
            Get
                Return ResourceManager.GetString("strSELECTPOINT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSETTHISNUMBEROFCOPIES() As String
            Get
                Return ResourceManager.GetString("strSETTHISNUMBEROFCOPIES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSETTODEFAULT() As String
            Get
                Return ResourceManager.GetString("strSETTODEFAULT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSHOWPENWEIGHT() As String
            Get
                Return ResourceManager.GetString("strSHOWPENWEIGHT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSHOWPOLYGONSFILLED() As String
            Get
                Return ResourceManager.GetString("strSHOWPOLYGONSFILLED", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSHOWPRINTERDIALOG() As String
            Get
                Return ResourceManager.GetString("strSHOWPRINTERDIALOG", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSHOWRASTERTRANSPARENT() As String
            Get
                Return ResourceManager.GetString("strSHOWRASTERTRANSPARENT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSHOWSCROLLBARS() As String
            Get
                Return ResourceManager.GetString("strSHOWSCROLLBARS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSILVER() As String
            Get
                Return ResourceManager.GetString("strSILVER", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSINGLELICENSE() As String
            Get
                Return ResourceManager.GetString("strSINGLELICENSE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSOLID() As String
            Get
                Return ResourceManager.GetString("strSOLID", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSTART() As String
            Get
                Return ResourceManager.GetString("strSTART", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSTATE() As String
            Get
                Return ResourceManager.GetString("strSTATE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSTOP() As String
            Get
                Return ResourceManager.GetString("strSTOP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSTYLE() As String
            Get
                Return ResourceManager.GetString("strSTYLE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSUFFIX() As String
            Get
                Return ResourceManager.GetString("strSUFFIX", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSUPPORT() As String
            Get
                Return ResourceManager.GetString("strSUPPORT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSUPPORTREQUEST() As String
            Get
                Return ResourceManager.GetString("strSUPPORTREQUEST", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strSYSTEMCLOCKBACK() As String
            Get
                Return ResourceManager.GetString("strSYSTEMCLOCKBACK", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strTOHEIGHT() As String
            Get
                Return ResourceManager.GetString("strTOHEIGHT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strTOTAL() As String
            Get
                Return ResourceManager.GetString("strTOTAL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strTOTALOUTPUT() As String
            Get
                Return ResourceManager.GetString("strTOTALOUTPUT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strTOWIDTH() As String
            Get
                Return ResourceManager.GetString("strTOWIDTH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strUNEXPECTEDERROR() As String
            Get
                Return ResourceManager.GetString("strUNEXPECTEDERROR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strUNIT() As String
            Get
                Return ResourceManager.GetString("strUNIT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strUNITS() As String
            Get
                Return ResourceManager.GetString("strUNITS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strUNKNOWNFILETYPE() As String
            Get
                Return ResourceManager.GetString("strUNKNOWNFILETYPE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strUNLOCK() As String
            Get
                Return ResourceManager.GetString("strUNLOCK", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strUNLOCKPROGRAM() As String
            Get
                Return ResourceManager.GetString("strUNLOCKPROGRAM", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strUPDATE() As String
            Get
                Return ResourceManager.GetString("strUPDATE", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strUPDATEFAILED() As String
            Get
                Return ResourceManager.GetString("strUPDATEFAILED", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strUPDATEOK() As String
            Get
                Return ResourceManager.GetString("strUPDATEOK", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strUSEALTERNATIVECOMMAND() As String
            Get
                Return ResourceManager.GetString("strUSEALTERNATIVECOMMAND", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strUSEPERSONALPENSETTINGS() As String
            Get
                Return ResourceManager.GetString("strUSEPERSONALPENSETTINGS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strUSEPRINTERDEFAULT() As String
            Get
                Return ResourceManager.GetString("strUSEPRINTERDEFAULT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strVERSION() As String
            Get
                Return ResourceManager.GetString("strVERSION", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strVF1() As String
            Get
                Return ResourceManager.GetString("strVF1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strVF2() As String
            Get
                Return ResourceManager.GetString("strVF2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strVF3() As String
            Get
                Return ResourceManager.GetString("strVF3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strWIDTH() As String
            Get
                Return ResourceManager.GetString("strWIDTH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strWINDOW() As String
            Get
                Return ResourceManager.GetString("strWINDOW", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strWRONGVERSION() As String
            Get
                Return ResourceManager.GetString("strWRONGVERSION", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strX() As String
            Get
                Return ResourceManager.GetString("strX", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strY() As String
            Get
                Return ResourceManager.GetString("strY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strYARD() As String
            Get
                Return ResourceManager.GetString("strYARD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strYES() As String
            Get
                Return ResourceManager.GetString("strYES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strYESNO() As String
            Get
                Return ResourceManager.GetString("strYESNO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property strZOOM() As String
            Get
                Return ResourceManager.GetString("strZOOM", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
