Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class Content
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        Friend Sub New()
            MyBase.New()
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("WinInstaller.Content", GetType(Content).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkCreateDesktopShortcutDE() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkCreateDesktopShortcutDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkCreateDesktopShortcutEN() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkCreateDesktopShortcutEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkCreateDesktopShortcutFR() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkCreateDesktopShortcutFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkCreateDesktopShortcutIT() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkCreateDesktopShortcutIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkCreateDesktopShortcutRU() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkCreateDesktopShortcutRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkCreateStartmenuShortcutDE() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkCreateStartmenuShortcutDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkCreateStartmenuShortcutEN() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkCreateStartmenuShortcutEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkCreateStartmenuShortcutFR() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkCreateStartmenuShortcutFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkCreateStartmenuShortcutIT() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkCreateStartmenuShortcutIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkCreateStartmenuShortcutRU() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkCreateStartmenuShortcutRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkCrystalReportsDE() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkCrystalReportsDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkCrystalReportsEN() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkCrystalReportsEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkCrystalReportsFR() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkCrystalReportsFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkCrystalReportsIT() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkCrystalReportsIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkCrystalReportsRU() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkCrystalReportsRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkEMSClientDE() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkEMSClientDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkEMSClientEN() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkEMSClientEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkEMSClientFR() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkEMSClientFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkEMSClientIT() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkEMSClientIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkEMSClientRU() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkEMSClientRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkEMSPosDE() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkEMSPosDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkEMSPosEN() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkEMSPosEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkEMSPosFR() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkEMSPosFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkEMSPosIT() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkEMSPosIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkEMSPosRU() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkEMSPosRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkEMSServerToolDE() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkEMSServerToolDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkEMSServerToolEN() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkEMSServerToolEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkEMSServerToolFR() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkEMSServerToolFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkEMSServerToolIT() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkEMSServerToolIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkEMSServerToolRU() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkEMSServerToolRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkEMSServerToolServiceDE() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkEMSServerToolServiceDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkEMSServerToolServiceEN() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkEMSServerToolServiceEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkEMSServerToolServiceFR() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkEMSServerToolServiceFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkEMSServerToolServiceIT() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkEMSServerToolServiceIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkEMSServerToolServiceRU() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkEMSServerToolServiceRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkPos4NetDE() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkPos4NetDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkPos4NetEN() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkPos4NetEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkPos4NetFR() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkPos4NetFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkPos4NetIT() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkPos4NetIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkPos4NetRU() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkPos4NetRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkSpecialFontsDE() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkSpecialFontsDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkSpecialFontsEN() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkSpecialFontsEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkSpecialFontsFR() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkSpecialFontsFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkSpecialFontsIT() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkSpecialFontsIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationchkSpecialFontsRU() As String
            Get
                Return ResourceManager.GetString("InstallApplicationchkSpecialFontsRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationlblInstallPathAppDE() As String
            Get
                Return ResourceManager.GetString("InstallApplicationlblInstallPathAppDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationlblInstallPathAppEN() As String
            Get
                Return ResourceManager.GetString("InstallApplicationlblInstallPathAppEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationlblInstallPathAppFR() As String
            Get
                Return ResourceManager.GetString("InstallApplicationlblInstallPathAppFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationlblInstallPathAppIT() As String
            Get
                Return ResourceManager.GetString("InstallApplicationlblInstallPathAppIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationlblInstallPathAppRU() As String
            Get
                Return ResourceManager.GetString("InstallApplicationlblInstallPathAppRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationlblTitleDE() As String
            Get
                Return ResourceManager.GetString("InstallApplicationlblTitleDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationlblTitleEN() As String
            Get
                Return ResourceManager.GetString("InstallApplicationlblTitleEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationlblTitleFR() As String
            Get
                Return ResourceManager.GetString("InstallApplicationlblTitleFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationlblTitleIT() As String
            Get
                Return ResourceManager.GetString("InstallApplicationlblTitleIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallApplicationlblTitleRU() As String
            Get
                Return ResourceManager.GetString("InstallApplicationlblTitleRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallLicenselblLicensekeyDE() As String
            Get
                Return ResourceManager.GetString("InstallLicenselblLicensekeyDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallLicenselblLicensekeyEN() As String
            Get
                Return ResourceManager.GetString("InstallLicenselblLicensekeyEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallLicenselblLicensekeyFR() As String
            Get
                Return ResourceManager.GetString("InstallLicenselblLicensekeyFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallLicenselblLicensekeyIT() As String
            Get
                Return ResourceManager.GetString("InstallLicenselblLicensekeyIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallLicenselblLicensekeyRU() As String
            Get
                Return ResourceManager.GetString("InstallLicenselblLicensekeyRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallLicenselblTitleDE() As String
            Get
                Return ResourceManager.GetString("InstallLicenselblTitleDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallLicenselblTitleEN() As String
            Get
                Return ResourceManager.GetString("InstallLicenselblTitleEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallLicenselblTitleFR() As String
            Get
                Return ResourceManager.GetString("InstallLicenselblTitleFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallLicenselblTitleIT() As String
            Get
                Return ResourceManager.GetString("InstallLicenselblTitleIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallLicenselblTitleRU() As String
            Get
                Return ResourceManager.GetString("InstallLicenselblTitleRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallServerlblTitleDE() As String
            Get
                Return ResourceManager.GetString("InstallServerlblTitleDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallServerlblTitleEN() As String
            Get
                Return ResourceManager.GetString("InstallServerlblTitleEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallServerlblTitleFR() As String
            Get
                Return ResourceManager.GetString("InstallServerlblTitleFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallServerlblTitleIT() As String
            Get
                Return ResourceManager.GetString("InstallServerlblTitleIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property InstallServerlblTitleRU() As String
            Get
                Return ResourceManager.GetString("InstallServerlblTitleRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NoControlApplicationStartAbortDE() As String
            Get
                Return ResourceManager.GetString("NoControlApplicationStartAbortDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NoControlApplicationStartAbortEN() As String
            Get
                Return ResourceManager.GetString("NoControlApplicationStartAbortEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NoControlApplicationStartAbortFR() As String
            Get
                Return ResourceManager.GetString("NoControlApplicationStartAbortFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NoControlApplicationStartAbortIT() As String
            Get
                Return ResourceManager.GetString("NoControlApplicationStartAbortIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NoControlApplicationStartAbortRU() As String
            Get
                Return ResourceManager.GetString("NoControlApplicationStartAbortRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NoControlDownloadAbortDE() As String
            Get
                Return ResourceManager.GetString("NoControlDownloadAbortDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NoControlDownloadAbortEN() As String
            Get
                Return ResourceManager.GetString("NoControlDownloadAbortEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NoControlDownloadAbortFR() As String
            Get
                Return ResourceManager.GetString("NoControlDownloadAbortFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NoControlDownloadAbortIT() As String
            Get
                Return ResourceManager.GetString("NoControlDownloadAbortIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NoControlDownloadAbortRU() As String
            Get
                Return ResourceManager.GetString("NoControlDownloadAbortRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NoControlDownloadStartDE() As String
            Get
                Return ResourceManager.GetString("NoControlDownloadStartDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NoControlDownloadStartEN() As String
            Get
                Return ResourceManager.GetString("NoControlDownloadStartEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NoControlDownloadStartFR() As String
            Get
                Return ResourceManager.GetString("NoControlDownloadStartFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NoControlDownloadStartIT() As String
            Get
                Return ResourceManager.GetString("NoControlDownloadStartIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NoControlDownloadStartRU() As String
            Get
                Return ResourceManager.GetString("NoControlDownloadStartRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NoControlShortCutCreatedDE() As String
            Get
                Return ResourceManager.GetString("NoControlShortCutCreatedDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NoControlShortCutCreatedEN() As String
            Get
                Return ResourceManager.GetString("NoControlShortCutCreatedEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NoControlShortCutCreatedFR() As String
            Get
                Return ResourceManager.GetString("NoControlShortCutCreatedFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NoControlShortCutCreatedIT() As String
            Get
                Return ResourceManager.GetString("NoControlShortCutCreatedIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NoControlShortCutCreatedRU() As String
            Get
                Return ResourceManager.GetString("NoControlShortCutCreatedRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NoControlStillInAccessDE() As String
            Get
                Return ResourceManager.GetString("NoControlStillInAccessDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NoControlStillInAccessEN() As String
            Get
                Return ResourceManager.GetString("NoControlStillInAccessEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NoControlStillInAccessFR() As String
            Get
                Return ResourceManager.GetString("NoControlStillInAccessFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NoControlStillInAccessIT() As String
            Get
                Return ResourceManager.GetString("NoControlStillInAccessIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NoControlStillInAccessRU() As String
            Get
                Return ResourceManager.GetString("NoControlStillInAccessRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NoControlWiteFilesystemDE() As String
            Get
                Return ResourceManager.GetString("NoControlWiteFilesystemDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NoControlWiteFilesystemEN() As String
            Get
                Return ResourceManager.GetString("NoControlWiteFilesystemEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NoControlWiteFilesystemFR() As String
            Get
                Return ResourceManager.GetString("NoControlWiteFilesystemFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NoControlWiteFilesystemIT() As String
            Get
                Return ResourceManager.GetString("NoControlWiteFilesystemIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NoControlWiteFilesystemRU() As String
            Get
                Return ResourceManager.GetString("NoControlWiteFilesystemRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlFootercmdBackDE() As String
            Get
                Return ResourceManager.GetString("pnlFootercmdBackDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlFootercmdBackEN() As String
            Get
                Return ResourceManager.GetString("pnlFootercmdBackEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlFootercmdBackFR() As String
            Get
                Return ResourceManager.GetString("pnlFootercmdBackFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlFootercmdBackIT() As String
            Get
                Return ResourceManager.GetString("pnlFootercmdBackIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlFootercmdBackRU() As String
            Get
                Return ResourceManager.GetString("pnlFootercmdBackRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlFootercmdExitDE() As String
            Get
                Return ResourceManager.GetString("pnlFootercmdExitDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlFootercmdExitEN() As String
            Get
                Return ResourceManager.GetString("pnlFootercmdExitEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlFootercmdExitFR() As String
            Get
                Return ResourceManager.GetString("pnlFootercmdExitFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlFootercmdExitIT() As String
            Get
                Return ResourceManager.GetString("pnlFootercmdExitIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlFootercmdExitRU() As String
            Get
                Return ResourceManager.GetString("pnlFootercmdExitRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlFootercmdInstallDE() As String
            Get
                Return ResourceManager.GetString("pnlFootercmdInstallDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlFootercmdInstallEN() As String
            Get
                Return ResourceManager.GetString("pnlFootercmdInstallEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlFootercmdInstallFR() As String
            Get
                Return ResourceManager.GetString("pnlFootercmdInstallFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlFootercmdInstallIT() As String
            Get
                Return ResourceManager.GetString("pnlFootercmdInstallIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlFootercmdInstallRU() As String
            Get
                Return ResourceManager.GetString("pnlFootercmdInstallRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlFootercmdNextDE() As String
            Get
                Return ResourceManager.GetString("pnlFootercmdNextDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlFootercmdNextEN() As String
            Get
                Return ResourceManager.GetString("pnlFootercmdNextEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlFootercmdNextFR() As String
            Get
                Return ResourceManager.GetString("pnlFootercmdNextFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlFootercmdNextIT() As String
            Get
                Return ResourceManager.GetString("pnlFootercmdNextIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlFootercmdNextRU() As String
            Get
                Return ResourceManager.GetString("pnlFootercmdNextRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInfoAdminRightslblInfoAdminRightDE() As String
            Get
                Return ResourceManager.GetString("pnlInfoAdminRightslblInfoAdminRightDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInfoAdminRightslblInfoAdminRightEN() As String
            Get
                Return ResourceManager.GetString("pnlInfoAdminRightslblInfoAdminRightEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInfoAdminRightslblInfoAdminRightFR() As String
            Get
                Return ResourceManager.GetString("pnlInfoAdminRightslblInfoAdminRightFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInfoAdminRightslblInfoAdminRightIT() As String
            Get
                Return ResourceManager.GetString("pnlInfoAdminRightslblInfoAdminRightIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInfoAdminRightslblInfoAdminRightRU() As String
            Get
                Return ResourceManager.GetString("pnlInfoAdminRightslblInfoAdminRightRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkCrystalReportsDE() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkCrystalReportsDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkCrystalReportsEN() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkCrystalReportsEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkCrystalReportsFR() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkCrystalReportsFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkCrystalReportsIT() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkCrystalReportsIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkCrystalReportsRU() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkCrystalReportsRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkEMSConnectDE() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkEMSConnectDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkEMSConnectEN() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkEMSConnectEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkEMSConnectFR() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkEMSConnectFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkEMSConnectIT() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkEMSConnectIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkEMSConnectRU() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkEMSConnectRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkEMSDatabaseDE() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkEMSDatabaseDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkEMSDatabaseEN() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkEMSDatabaseEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkEMSDatabaseFR() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkEMSDatabaseFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkEMSDatabaseIT() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkEMSDatabaseIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkEMSDatabaseRU() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkEMSDatabaseRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkEMSMobileDE() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkEMSMobileDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkEMSMobileEN() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkEMSMobileEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkEMSMobileFR() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkEMSMobileFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkEMSMobileIT() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkEMSMobileIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkEMSMobileRU() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkEMSMobileRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkEMSPrintDE() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkEMSPrintDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkEMSPrintEN() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkEMSPrintEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkEMSPrintFR() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkEMSPrintFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkEMSPrintIT() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkEMSPrintIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkEMSPrintRU() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkEMSPrintRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkEMSWebDE() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkEMSWebDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkEMSWebEN() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkEMSWebEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkEMSWebFR() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkEMSWebFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkEMSWebIT() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkEMSWebIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkEMSWebRU() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkEMSWebRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkSpecialFontsDE() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkSpecialFontsDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkSpecialFontsEN() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkSpecialFontsEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkSpecialFontsFR() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkSpecialFontsFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkSpecialFontsIT() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkSpecialFontsIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkSpecialFontsRU() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkSpecialFontsRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkSQLServer2014ExpDE() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkSQLServer2014ExpDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkSQLServer2014ExpEN() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkSQLServer2014ExpEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkSQLServer2014ExpFR() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkSQLServer2014ExpFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkSQLServer2014ExpIT() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkSQLServer2014ExpIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionschkSQLServer2014ExpRU() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionschkSQLServer2014ExpRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionslblInstallPathWebDE() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionslblInstallPathWebDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionslblInstallPathWebEN() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionslblInstallPathWebEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionslblInstallPathWebFR() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionslblInstallPathWebFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionslblInstallPathWebIT() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionslblInstallPathWebIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionslblInstallPathWebRU() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionslblInstallPathWebRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionslblInstallSQLServerDE() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionslblInstallSQLServerDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionslblInstallSQLServerEN() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionslblInstallSQLServerEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionslblInstallSQLServerFR() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionslblInstallSQLServerFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionslblInstallSQLServerIT() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionslblInstallSQLServerIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlInstallServerOptionslblInstallSQLServerRU() As String
            Get
                Return ResourceManager.GetString("pnlInstallServerOptionslblInstallSQLServerRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlWarningHardwareNotFoundlblWarningHardwareNotFoundDE() As String
            Get
                Return ResourceManager.GetString("pnlWarningHardwareNotFoundlblWarningHardwareNotFoundDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlWarningHardwareNotFoundlblWarningHardwareNotFoundEN() As String
            Get
                Return ResourceManager.GetString("pnlWarningHardwareNotFoundlblWarningHardwareNotFoundEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlWarningHardwareNotFoundlblWarningHardwareNotFoundFR() As String
            Get
                Return ResourceManager.GetString("pnlWarningHardwareNotFoundlblWarningHardwareNotFoundFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlWarningHardwareNotFoundlblWarningHardwareNotFoundIT() As String
            Get
                Return ResourceManager.GetString("pnlWarningHardwareNotFoundlblWarningHardwareNotFoundIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlWarningHardwareNotFoundlblWarningHardwareNotFoundRU() As String
            Get
                Return ResourceManager.GetString("pnlWarningHardwareNotFoundlblWarningHardwareNotFoundRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlWarningInstallPathlblWarningInstallPathDE() As String
            Get
                Return ResourceManager.GetString("pnlWarningInstallPathlblWarningInstallPathDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlWarningInstallPathlblWarningInstallPathEN() As String
            Get
                Return ResourceManager.GetString("pnlWarningInstallPathlblWarningInstallPathEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlWarningInstallPathlblWarningInstallPathFR() As String
            Get
                Return ResourceManager.GetString("pnlWarningInstallPathlblWarningInstallPathFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlWarningInstallPathlblWarningInstallPathIT() As String
            Get
                Return ResourceManager.GetString("pnlWarningInstallPathlblWarningInstallPathIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlWarningInstallPathlblWarningInstallPathRU() As String
            Get
                Return ResourceManager.GetString("pnlWarningInstallPathlblWarningInstallPathRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlWarningInstallPathWeblblWarningInstallPathWebDE() As String
            Get
                Return ResourceManager.GetString("pnlWarningInstallPathWeblblWarningInstallPathWebDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlWarningInstallPathWeblblWarningInstallPathWebEN() As String
            Get
                Return ResourceManager.GetString("pnlWarningInstallPathWeblblWarningInstallPathWebEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlWarningInstallPathWeblblWarningInstallPathWebFR() As String
            Get
                Return ResourceManager.GetString("pnlWarningInstallPathWeblblWarningInstallPathWebFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlWarningInstallPathWeblblWarningInstallPathWebIT() As String
            Get
                Return ResourceManager.GetString("pnlWarningInstallPathWeblblWarningInstallPathWebIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlWarningInstallPathWeblblWarningInstallPathWebRU() As String
            Get
                Return ResourceManager.GetString("pnlWarningInstallPathWeblblWarningInstallPathWebRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlWarningInstallSQLServerlblWarningInstallSQLServerDE() As String
            Get
                Return ResourceManager.GetString("pnlWarningInstallSQLServerlblWarningInstallSQLServerDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlWarningInstallSQLServerlblWarningInstallSQLServerEN() As String
            Get
                Return ResourceManager.GetString("pnlWarningInstallSQLServerlblWarningInstallSQLServerEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlWarningInstallSQLServerlblWarningInstallSQLServerFR() As String
            Get
                Return ResourceManager.GetString("pnlWarningInstallSQLServerlblWarningInstallSQLServerFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlWarningInstallSQLServerlblWarningInstallSQLServerIT() As String
            Get
                Return ResourceManager.GetString("pnlWarningInstallSQLServerlblWarningInstallSQLServerIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlWarningInstallSQLServerlblWarningInstallSQLServerRU() As String
            Get
                Return ResourceManager.GetString("pnlWarningInstallSQLServerlblWarningInstallSQLServerRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlWarningLicenseKeylblWarningLicenseKeyDE() As String
            Get
                Return ResourceManager.GetString("pnlWarningLicenseKeylblWarningLicenseKeyDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlWarningLicenseKeylblWarningLicenseKeyEN() As String
            Get
                Return ResourceManager.GetString("pnlWarningLicenseKeylblWarningLicenseKeyEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlWarningLicenseKeylblWarningLicenseKeyFR() As String
            Get
                Return ResourceManager.GetString("pnlWarningLicenseKeylblWarningLicenseKeyFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlWarningLicenseKeylblWarningLicenseKeyIT() As String
            Get
                Return ResourceManager.GetString("pnlWarningLicenseKeylblWarningLicenseKeyIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property pnlWarningLicenseKeylblWarningLicenseKeyRU() As String
            Get
                Return ResourceManager.GetString("pnlWarningLicenseKeylblWarningLicenseKeyRU", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SummaryControllblTitleDE() As String
            Get
                Return ResourceManager.GetString("SummaryControllblTitleDE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SummaryControllblTitleEN() As String
            Get
                Return ResourceManager.GetString("SummaryControllblTitleEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SummaryControllblTitleFR() As String
            Get
                Return ResourceManager.GetString("SummaryControllblTitleFR", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SummaryControllblTitleIT() As String
            Get
                Return ResourceManager.GetString("SummaryControllblTitleIT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SummaryControllblTitleRU() As String
            Get
                Return ResourceManager.GetString("SummaryControllblTitleRU", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
