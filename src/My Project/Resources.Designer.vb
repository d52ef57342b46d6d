Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("DRAROTEC.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property Form000() As String
            Get
                Return ResourceManager.GetString("Form000", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Form001() As String
            Get
                Return ResourceManager.GetString("Form001", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Form002() As String
            Get
                Return ResourceManager.GetString("Form002", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Form003() As String
            Get
                Return ResourceManager.GetString("Form003", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InputPNG() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("InputPNG", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MainDisp00() As String
            Get
                Return ResourceManager.GetString("MainDisp00", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MainDisp01() As String
            Get
                Return ResourceManager.GetString("MainDisp01", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MainDisp02() As String
            Get
                Return ResourceManager.GetString("MainDisp02", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MainDisp03() As String
            Get
                Return ResourceManager.GetString("MainDisp03", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MainDisp04() As String
            Get
                Return ResourceManager.GetString("MainDisp04", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MainDisp05() As String
            Get
                Return ResourceManager.GetString("MainDisp05", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MainDisp06() As String
            Get
                Return ResourceManager.GetString("MainDisp06", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MainDisp07() As String
            Get
                Return ResourceManager.GetString("MainDisp07", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MainDisp08() As String
            Get
                Return ResourceManager.GetString("MainDisp08", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MainDisp09() As String
            Get
                Return ResourceManager.GetString("MainDisp09", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MainDisp10() As String
            Get
                Return ResourceManager.GetString("MainDisp10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MainDisp11() As String
            Get
                Return ResourceManager.GetString("MainDisp11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MainDisp12() As String
            Get
                Return ResourceManager.GetString("MainDisp12", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MainDisp13() As String
            Get
                Return ResourceManager.GetString("MainDisp13", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MainDisp14() As String
            Get
                Return ResourceManager.GetString("MainDisp14", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MainDisp15() As String
            Get
                Return ResourceManager.GetString("MainDisp15", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MainDisp16() As String
            Get
                Return ResourceManager.GetString("MainDisp16", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MainDisp17() As String
            Get
                Return ResourceManager.GetString("MainDisp17", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OtherPNG() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OtherPNG", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PasswordInput_000_formPasswordInput() As String
            Get
                Return ResourceManager.GetString("PasswordInput_000_formPasswordInput", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PasswordInput_001_labelPassword() As String
            Get
                Return ResourceManager.GetString("PasswordInput_001_labelPassword", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PasswordSet_000_formPasswordSet() As String
            Get
                Return ResourceManager.GetString("PasswordSet_000_formPasswordSet", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PasswordSet_001_lblNewPassword1() As String
            Get
                Return ResourceManager.GetString("PasswordSet_001_lblNewPassword1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PasswordSet_002_lblNewPassword2() As String
            Get
                Return ResourceManager.GetString("PasswordSet_002_lblNewPassword2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PasswordSet_003_lblNowPassword() As String
            Get
                Return ResourceManager.GetString("PasswordSet_003_lblNowPassword", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReadDisp_000_formReadDisp() As String
            Get
                Return ResourceManager.GetString("ReadDisp_000_formReadDisp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ReadDisp_002_lblMsg() As String
            Get
                Return ResourceManager.GetString("ReadDisp_002_lblMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SettingName_000_formSettingName() As String
            Get
                Return ResourceManager.GetString("SettingName_000_formSettingName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SettingName_002_button1() As String
            Get
                Return ResourceManager.GetString("SettingName_002_button1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SettingName_003_Column1_HeaderText() As String
            Get
                Return ResourceManager.GetString("SettingName_003_Column1_HeaderText", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SettingName_005_Column3_HeaderText() As String
            Get
                Return ResourceManager.GetString("SettingName_005_Column3_HeaderText", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubAlarmHistory00() As String
            Get
                Return ResourceManager.GetString("SubAlarmHistory00", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubAlarmHistory01() As String
            Get
                Return ResourceManager.GetString("SubAlarmHistory01", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubAlarmHistory02() As String
            Get
                Return ResourceManager.GetString("SubAlarmHistory02", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubAlarmHistory03() As String
            Get
                Return ResourceManager.GetString("SubAlarmHistory03", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubAlarmHistory04() As String
            Get
                Return ResourceManager.GetString("SubAlarmHistory04", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubAlarmHistory05() As String
            Get
                Return ResourceManager.GetString("SubAlarmHistory05", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubAlarmHistory06() As String
            Get
                Return ResourceManager.GetString("SubAlarmHistory06", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubAlarmHistory07() As String
            Get
                Return ResourceManager.GetString("SubAlarmHistory07", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_000_AT_cmbA1_Items00() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_000_AT_cmbA1_Items00", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_001_AT_cmbA1_Items01() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_001_AT_cmbA1_Items01", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_002_AT_cmbA1_Items02() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_002_AT_cmbA1_Items02", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_003_AT_cmbA1_Items03() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_003_AT_cmbA1_Items03", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_004_AT_cmbA1_Items04() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_004_AT_cmbA1_Items04", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_005_AT_cmbA1_Items05() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_005_AT_cmbA1_Items05", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_005_AT_cmbReiziA1_Items00() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_005_AT_cmbReiziA1_Items00", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_006_AT_cmbReiziA1_Items01() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_006_AT_cmbReiziA1_Items01", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_007_AT_cmbHoujiA1_Items00() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_007_AT_cmbHoujiA1_Items00", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_008_AT_cmbHoujiA1_Items01() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_008_AT_cmbHoujiA1_Items01", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_009_AT_cmbLOCK_Items00() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_009_AT_cmbLOCK_Items00", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_010_AT_cmbLOCK_Items01() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_010_AT_cmbLOCK_Items01", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_011_AT_cmbLOCK_Items02() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_011_AT_cmbLOCK_Items02", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_012_AT_cmbLOCK_Items03() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_012_AT_cmbLOCK_Items03", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_013_AT_cmbEnzan_Items00() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_013_AT_cmbEnzan_Items00", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_014_AT_cmbEnzan_Items01() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_014_AT_cmbEnzan_Items01", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_020_AT_cmbInput_Items00() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_020_AT_cmbInput_Items00", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_021_AT_cmbInput_Items01() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_021_AT_cmbInput_Items01", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_021_AT_cmbInput_Items011() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_021_AT_cmbInput_Items011", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_022_AT_cmbInput_Items02() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_022_AT_cmbInput_Items02", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_023_AT_cmbInput_Items03() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_023_AT_cmbInput_Items03", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_024_AT_cmbInput_Items04() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_024_AT_cmbInput_Items04", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_025_AT_cmbInput_Items05() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_025_AT_cmbInput_Items05", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_026_AT_cmbInput_Items06() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_026_AT_cmbInput_Items06", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_027_AT_cmbInput_Items07() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_027_AT_cmbInput_Items07", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_027_AT_cmbInput_Items071() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_027_AT_cmbInput_Items071", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_028_AT_cmbInput_Items08() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_028_AT_cmbInput_Items08", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_029_AT_cmbInput_Items09() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_029_AT_cmbInput_Items09", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_030_AT_cmbInput_Items10() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_030_AT_cmbInput_Items10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_031_AT_cmbInput_Items11() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_031_AT_cmbInput_Items11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_031_AT_cmbInput_Items111() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_031_AT_cmbInput_Items111", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_032_AT_cmbInput_Items12() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_032_AT_cmbInput_Items12", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_032_AT_cmbInput_Items121() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_032_AT_cmbInput_Items121", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_033_AT_cmbInput_Items13() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_033_AT_cmbInput_Items13", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_034_AT_cmbInput_Items14() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_034_AT_cmbInput_Items14", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_035_AT_cmbInput_Items15() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_035_AT_cmbInput_Items15", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_036_AT_cmbInput_Items16() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_036_AT_cmbInput_Items16", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_036_AT_cmbInput_Items161() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_036_AT_cmbInput_Items161", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_037_AT_cmbInput_Items17() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_037_AT_cmbInput_Items17", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_038_AT_cmbInput_Items18() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_038_AT_cmbInput_Items18", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_039_AT_cmbInput_Items19() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_039_AT_cmbInput_Items19", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_040_AT_cmbInput_Items20() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_040_AT_cmbInput_Items20", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_041_AT_cmbInput_Items21() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_041_AT_cmbInput_Items21", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_042_AT_cmbInput_Items22() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_042_AT_cmbInput_Items22", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_042_AT_cmbInput_Items221() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_042_AT_cmbInput_Items221", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_043_AT_cmbInput_Items23() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_043_AT_cmbInput_Items23", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_044_AT_cmbInput_Items24() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_044_AT_cmbInput_Items24", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_045_AT_cmbInput_Items25() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_045_AT_cmbInput_Items25", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_046_AT_cmbInput_Items26() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_046_AT_cmbInput_Items26", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_046_AT_cmbInput_Items261() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_046_AT_cmbInput_Items261", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_047_AT_cmbInput_Items27() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_047_AT_cmbInput_Items27", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_047_AT_cmbInput_Items271() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_047_AT_cmbInput_Items271", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_048_AT_cmbInput_Items28() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_048_AT_cmbInput_Items28", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_049_AT_cmbInput_Items29() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_049_AT_cmbInput_Items29", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_050_AT_cmbInput_Items30() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_050_AT_cmbInput_Items30", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_050_AT_cmbInput_Items301() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_050_AT_cmbInput_Items301", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_051_AT_cmbInput_Items31() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_051_AT_cmbInput_Items31", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_051_AT_cmbInput_Items311() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_051_AT_cmbInput_Items311", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_052_AT_cmbInput_Items32() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_052_AT_cmbInput_Items32", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_052_AT_cmbInput_Items321() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_052_AT_cmbInput_Items321", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_053_AT_cmbInput_Items33() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_053_AT_cmbInput_Items33", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_053_AT_cmbInput_Items331() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_053_AT_cmbInput_Items331", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_054_AT_cmbInput_Items34() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_054_AT_cmbInput_Items34", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_054_AT_cmbInput_Items341() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_054_AT_cmbInput_Items341", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_055_AT_cmbInput_Items35() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_055_AT_cmbInput_Items35", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_055_AT_cmbInput_Items351() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_055_AT_cmbInput_Items351", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_056_AT_cmbInput_Items36() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_056_AT_cmbInput_Items36", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubDisp_Set_New_057_AT_cmbInput_Items37() As String
            Get
                Return ResourceManager.GetString("SubDisp_Set_New_057_AT_cmbInput_Items37", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubLoadSaveMulti_00() As String
            Get
                Return ResourceManager.GetString("SubLoadSaveMulti_00", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubLoadSaveMulti_01() As String
            Get
                Return ResourceManager.GetString("SubLoadSaveMulti_01", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubLoadSave_00() As String
            Get
                Return ResourceManager.GetString("SubLoadSave_00", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubLoadSave_01() As String
            Get
                Return ResourceManager.GetString("SubLoadSave_01", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubLoadSave_02() As String
            Get
                Return ResourceManager.GetString("SubLoadSave_02", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubLoadSave_03() As String
            Get
                Return ResourceManager.GetString("SubLoadSave_03", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubLoadSave_04() As String
            Get
                Return ResourceManager.GetString("SubLoadSave_04", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubLoggingSet00() As String
            Get
                Return ResourceManager.GetString("SubLoggingSet00", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubLoggingSet01() As String
            Get
                Return ResourceManager.GetString("SubLoggingSet01", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubLoggingSet02() As String
            Get
                Return ResourceManager.GetString("SubLoggingSet02", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubLoggingSet03() As String
            Get
                Return ResourceManager.GetString("SubLoggingSet03", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubLoggingSet04() As String
            Get
                Return ResourceManager.GetString("SubLoggingSet04", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubLoggingSet05() As String
            Get
                Return ResourceManager.GetString("SubLoggingSet05", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubLoggingSet06() As String
            Get
                Return ResourceManager.GetString("SubLoggingSet06", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubLoggingSet07() As String
            Get
                Return ResourceManager.GetString("SubLoggingSet07", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubLoggingSet08() As String
            Get
                Return ResourceManager.GetString("SubLoggingSet08", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubLogging_msg105() As String
            Get
                Return ResourceManager.GetString("SubLogging_msg105", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubLogging_msg106() As String
            Get
                Return ResourceManager.GetString("SubLogging_msg106", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubLogging_msg107() As String
            Get
                Return ResourceManager.GetString("SubLogging_msg107", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubLogging_msg108() As String
            Get
                Return ResourceManager.GetString("SubLogging_msg108", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubLogging_msg109() As String
            Get
                Return ResourceManager.GetString("SubLogging_msg109", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubLogging_msg110() As String
            Get
                Return ResourceManager.GetString("SubLogging_msg110", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubLogging_msg111() As String
            Get
                Return ResourceManager.GetString("SubLogging_msg111", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting00() As String
            Get
                Return ResourceManager.GetString("SubSetting00", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting01() As String
            Get
                Return ResourceManager.GetString("SubSetting01", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting02() As String
            Get
                Return ResourceManager.GetString("SubSetting02", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting03() As String
            Get
                Return ResourceManager.GetString("SubSetting03", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting04() As String
            Get
                Return ResourceManager.GetString("SubSetting04", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting05() As String
            Get
                Return ResourceManager.GetString("SubSetting05", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_CutoffName() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_CutoffName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_DPName() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_DPName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_DelayA1Name() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_DelayA1Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_DelayA2Name() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_DelayA2Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_DelayA3Name() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_DelayA3Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_DelayA4Name() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_DelayA4Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_FilterName() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_FilterName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_HYSA1Name() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_HYSA1Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_HYSA2Name() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_HYSA2Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_HYSA3Name() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_HYSA3Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_HYSA4Name() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_HYSA4Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_SCLHName() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_SCLHName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_SCLLName() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_SCLLName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_SETA1Name() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_SETA1Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_SETA2Name() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_SETA2Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_SETA3Name() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_SETA3Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_SETA4HighName() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_SETA4HighName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_SETA4Name() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_SETA4Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_SoName() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_SoName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_SokeisuName() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_SokeisuName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_Trans1HName() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_Trans1HName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_Trans1LName() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_Trans1LName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_Trans2HName() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_Trans2HName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_Trans2LName() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_Trans2LName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_UnitName() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_UnitName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_cmbA1Name() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_cmbA1Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_cmbA2Name() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_cmbA2Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_cmbA3Name() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_cmbA3Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_cmbA4Name() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_cmbA4Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_cmbEnzanName() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_cmbEnzanName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_cmbHoujiA1Name() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_cmbHoujiA1Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_cmbHoujiA2Name() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_cmbHoujiA2Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_cmbHoujiA3Name() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_cmbHoujiA3Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_cmbHoujiA4Name() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_cmbHoujiA4Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_cmbInputName() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_cmbInputName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_cmbLOCKName() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_cmbLOCKName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_cmbReiziA1Name() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_cmbReiziA1Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_cmbReiziA2Name() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_cmbReiziA2Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_cmbReiziA3Name() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_cmbReiziA3Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_AT_cmbReiziA4Name() As String
            Get
                Return ResourceManager.GetString("SubSetting_AT_cmbReiziA4Name", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_grbAlarm1() As String
            Get
                Return ResourceManager.GetString("SubSetting_grbAlarm1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_grbAlarm2() As String
            Get
                Return ResourceManager.GetString("SubSetting_grbAlarm2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_grbAlarm3() As String
            Get
                Return ResourceManager.GetString("SubSetting_grbAlarm3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_grbAlarm4() As String
            Get
                Return ResourceManager.GetString("SubSetting_grbAlarm4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_grbInput() As String
            Get
                Return ResourceManager.GetString("SubSetting_grbInput", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_grbOther() As String
            Get
                Return ResourceManager.GetString("SubSetting_grbOther", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_grbTrans1() As String
            Get
                Return ResourceManager.GetString("SubSetting_grbTrans1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubSetting_grbTrans2() As String
            Get
                Return ResourceManager.GetString("SubSetting_grbTrans2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubTani0() As String
            Get
                Return ResourceManager.GetString("SubTani0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubTani00() As String
            Get
                Return ResourceManager.GetString("SubTani00", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubTani01() As String
            Get
                Return ResourceManager.GetString("SubTani01", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubTani1() As String
            Get
                Return ResourceManager.GetString("SubTani1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubTani2() As String
            Get
                Return ResourceManager.GetString("SubTani2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property SubTani3() As String
            Get
                Return ResourceManager.GetString("SubTani3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Sub_Setting_lblmError_00() As String
            Get
                Return ResourceManager.GetString("Sub_Setting_lblmError_00", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Subalarm_msg095() As String
            Get
                Return ResourceManager.GetString("Subalarm_msg095", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Subalarm_msg096() As String
            Get
                Return ResourceManager.GetString("Subalarm_msg096", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Subalarm_msg097() As String
            Get
                Return ResourceManager.GetString("Subalarm_msg097", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Subalarm_msg098() As String
            Get
                Return ResourceManager.GetString("Subalarm_msg098", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Subalarm_msg099() As String
            Get
                Return ResourceManager.GetString("Subalarm_msg099", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property com01() As String
            Get
                Return ResourceManager.GetString("com01", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property com02() As String
            Get
                Return ResourceManager.GetString("com02", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property com03() As String
            Get
                Return ResourceManager.GetString("com03", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property com04() As String
            Get
                Return ResourceManager.GetString("com04", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property com05() As String
            Get
                Return ResourceManager.GetString("com05", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msg000() As String
            Get
                Return ResourceManager.GetString("msg000", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msg001() As String
            Get
                Return ResourceManager.GetString("msg001", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msg003() As String
            Get
                Return ResourceManager.GetString("msg003", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msg004() As String
            Get
                Return ResourceManager.GetString("msg004", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msg005() As String
            Get
                Return ResourceManager.GetString("msg005", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msg008() As String
            Get
                Return ResourceManager.GetString("msg008", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgbox000() As String
            Get
                Return ResourceManager.GetString("msgbox000", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgbox001() As String
            Get
                Return ResourceManager.GetString("msgbox001", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgbox002() As String
            Get
                Return ResourceManager.GetString("msgbox002", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgbox005() As String
            Get
                Return ResourceManager.GetString("msgbox005", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgbox006() As String
            Get
                Return ResourceManager.GetString("msgbox006", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgbox007() As String
            Get
                Return ResourceManager.GetString("msgbox007", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgbox008() As String
            Get
                Return ResourceManager.GetString("msgbox008", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgbox009() As String
            Get
                Return ResourceManager.GetString("msgbox009", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgbox010() As String
            Get
                Return ResourceManager.GetString("msgbox010", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgbox011() As String
            Get
                Return ResourceManager.GetString("msgbox011", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgbox012() As String
            Get
                Return ResourceManager.GetString("msgbox012", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgbox013() As String
            Get
                Return ResourceManager.GetString("msgbox013", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgbox014() As String
            Get
                Return ResourceManager.GetString("msgbox014", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgbox015() As String
            Get
                Return ResourceManager.GetString("msgbox015", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgbox016() As String
            Get
                Return ResourceManager.GetString("msgbox016", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgbox017() As String
            Get
                Return ResourceManager.GetString("msgbox017", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgbox018() As String
            Get
                Return ResourceManager.GetString("msgbox018", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgbox019() As String
            Get
                Return ResourceManager.GetString("msgbox019", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgbox020() As String
            Get
                Return ResourceManager.GetString("msgbox020", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgbox021() As String
            Get
                Return ResourceManager.GetString("msgbox021", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgbox026() As String
            Get
                Return ResourceManager.GetString("msgbox026", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgbox028() As String
            Get
                Return ResourceManager.GetString("msgbox028", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgbox029() As String
            Get
                Return ResourceManager.GetString("msgbox029", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgbox030() As String
            Get
                Return ResourceManager.GetString("msgbox030", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgbox031() As String
            Get
                Return ResourceManager.GetString("msgbox031", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgbox032() As String
            Get
                Return ResourceManager.GetString("msgbox032", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property transmissionPNG() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("transmissionPNG", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
