''' <summary>
''' Holds one shared instance of each settings and import form. All of them are created together
''' when the module is first used, so every caller reaches the same form objects.
''' </summary>
Public Module SettingForms
    Public Ofrm_language As New Frm_LanguageSetting
    Public Obj_DBName As New frm_DbName
    Public obj_frmTypeBusns As New frm_TypeBusns
    Public obj_FrmPointInfo As New Frm_PointSettings2(Nothing)
    Public obj_frmSupermasketSettings As New Frm_SuperMarketSettings(Nothing)
    Public obj_frm_BackupSettings As New frm_BackupSettings
    Public obj_frm_CompanyInfoSetting As New frm_CompanyInfoSetting
    Public obj_frm_ImportProducts As New Frm_ImportExcel
End Module
