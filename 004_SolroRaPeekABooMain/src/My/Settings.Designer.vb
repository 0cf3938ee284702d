Namespace My
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Option_Thumbnail_View() As Integer
            Get
                Return CType(Me("Option_Thumbnail_View"),Integer)
            End Get
            Set
                Me("Option_Thumbnail_View") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Option_Folder_View() As Integer
            Get
                Return CType(Me("Option_Folder_View"),Integer)
            End Get
            Set
                Me("Option_Folder_View") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property Option_Theme() As Integer
            Get
                Return CType(Me("Option_Theme"),Integer)
            End Get
            Set
                Me("Option_Theme") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://api.hostip.info/")>  _
        Public ReadOnly Property HostIPUrl() As String
            Get
                Return CType(Me("HostIPUrl"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property Option_ToolTip_Delay() As Single
            Get
                Return CType(Me("Option_ToolTip_Delay"),Single)
            End Get
            Set
                Me("Option_ToolTip_Delay") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("120, 120")>  _
        Public Property Option_Window_Location() As Global.System.Drawing.Point
            Get
                Return CType(Me("Option_Window_Location"),Global.System.Drawing.Point)
            End Get
            Set
                Me("Option_Window_Location") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("800, 605")>  _
        Public Property Option_Window_Size() As Global.System.Drawing.Size
            Get
                Return CType(Me("Option_Window_Size"),Global.System.Drawing.Size)
            End Get
            Set
                Me("Option_Window_Size") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Known_USB_Drives() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("Known_USB_Drives"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("Known_USB_Drives") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Option_View_By_Type() As Integer
            Get
                Return CType(Me("Option_View_By_Type"),Integer)
            End Get
            Set
                Me("Option_View_By_Type") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Option_Search_Panel_Colapsed() As Boolean
            Get
                Return CType(Me("Option_Search_Panel_Colapsed"),Boolean)
            End Get
            Set
                Me("Option_Search_Panel_Colapsed") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Weekly;Start:01/01/2009 5:00:00 AM;On:Monday:;EveryWeek:1")>  _
        Public Property Update_Default_Schedule_Check() As String
            Get
                Return CType(Me("Update_Default_Schedule_Check"),String)
            End Get
            Set
                Me("Update_Default_Schedule_Check") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Option_Log_Schedule() As Boolean
            Get
                Return CType(Me("Option_Log_Schedule"),Boolean)
            End Get
            Set
                Me("Option_Log_Schedule") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Option_Log_Purge() As Integer
            Get
                Return CType(Me("Option_Log_Purge"),Integer)
            End Get
            Set
                Me("Option_Log_Purge") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Update_Schedule_Last_RunDate() As Date
            Get
                Return CType(Me("Update_Schedule_Last_RunDate"),Date)
            End Get
            Set
                Me("Update_Schedule_Last_RunDate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("127")>  _
        Public Property Option_Column_List_Display() As Integer
            Get
                Return CType(Me("Option_Column_List_Display"),Integer)
            End Get
            Set
                Me("Option_Column_List_Display") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("45")>  _
        Public ReadOnly Property Option_Web_Site_TimeOut() As Integer
            Get
                Return CType(Me("Option_Web_Site_TimeOut"),Integer)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("20,20,180,120,180,80,120,0,0,0,0,0,0,0,0,0")>  _
        Public Property Option_Column_List_Widths() As String
            Get
                Return CType(Me("Option_Column_List_Widths"),String)
            End Get
            Set
                Me("Option_Column_List_Widths") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Option_Start_On_Windows_Startup() As Boolean
            Get
                Return CType(Me("Option_Start_On_Windows_Startup"),Boolean)
            End Get
            Set
                Me("Option_Start_On_Windows_Startup") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Update_Sponsed_Last_RunDate() As Date
            Get
                Return CType(Me("Update_Sponsed_Last_RunDate"),Date)
            End Get
            Set
                Me("Update_Sponsed_Last_RunDate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Unknown")>  _
        Public Property Location_City() As String
            Get
                Return CType(Me("Location_City"),String)
            End Get
            Set
                Me("Location_City") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Unknown")>  _
        Public Property Location_Country() As String
            Get
                Return CType(Me("Location_Country"),String)
            End Get
            Set
                Me("Location_Country") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Option_First_Run() As Boolean
            Get
                Return CType(Me("Option_First_Run"),Boolean)
            End Get
            Set
                Me("Option_First_Run") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("16")>  _
        Public Property Option_Default_Search_Settings() As Integer
            Get
                Return CType(Me("Option_Default_Search_Settings"),Integer)
            End Get
            Set
                Me("Option_Default_Search_Settings") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Option_Notification_Time() As Integer
            Get
                Return CType(Me("Option_Notification_Time"),Integer)
            End Get
            Set
                Me("Option_Notification_Time") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:2887/")>  _
        Public ReadOnly Property WS_URL_DEV() As String
            Get
                Return CType(Me("WS_URL_DEV"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://services.example/webservice2_0/")>  _
        Public ReadOnly Property WS_URL_PROD() As String
            Get
                Return CType(Me("WS_URL_PROD"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1024")>  _
        Public Property Option_Web_Site_MaxWidth() As Decimal
            Get
                Return CType(Me("Option_Web_Site_MaxWidth"),Decimal)
            End Get
            Set
                Me("Option_Web_Site_MaxWidth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1536")>  _
        Public Property Option_Web_Site_MaxHeight() As Decimal
            Get
                Return CType(Me("Option_Web_Site_MaxHeight"),Decimal)
            End Get
            Set
                Me("Option_Web_Site_MaxHeight") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Option_Preview_View() As Integer
            Get
                Return CType(Me("Option_Preview_View"),Integer)
            End Get
            Set
                Me("Option_Preview_View") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:2887/Register.asmx")>  _
        Public ReadOnly Property Peek_A_Boo_WSRegister_Register() As String
            Get
                Return CType(Me("Peek_A_Boo_WSRegister_Register"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:2887/Updater.asmx")>  _
        Public ReadOnly Property Peek_A_Boo_WSUpdater_Updater() As String
            Get
                Return CType(Me("Peek_A_Boo_WSUpdater_Updater"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Option_Display_ViewBy() As Integer
            Get
                Return CType(Me("Option_Display_ViewBy"),Integer)
            End Get
            Set
                Me("Option_Display_ViewBy") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Option_Display_Size() As Integer
            Get
                Return CType(Me("Option_Display_Size"),Integer)
            End Get
            Set
                Me("Option_Display_Size") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://whatismyip.com/automation/n09230945.asp")>  _
        Public ReadOnly Property WS_URL_WhatsMyIP() As String
            Get
                Return CType(Me("WS_URL_WhatsMyIP"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Option_Text_Changes_Number() As Integer
            Get
                Return CType(Me("Option_Text_Changes_Number"),Integer)
            End Get
            Set
                Me("Option_Text_Changes_Number") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Option_Display_Move_Dialog() As Boolean
            Get
                Return CType(Me("Option_Display_Move_Dialog"),Boolean)
            End Get
            Set
                Me("Option_Display_Move_Dialog") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Option_ClearIECache() As Boolean
            Get
                Return CType(Me("Option_ClearIECache"),Boolean)
            End Get
            Set
                Me("Option_ClearIECache") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:2887/SubmitError.asmx")>  _
        Public ReadOnly Property Peek_A_Boo_WSError_SubmitError() As String
            Get
                Return CType(Me("Peek_A_Boo_WSError_SubmitError"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property Option_Display_ChangePercentage() As Integer
            Get
                Return CType(Me("Option_Display_ChangePercentage"),Integer)
            End Get
            Set
                Me("Option_Display_ChangePercentage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Option_RecentList_Display() As Integer
            Get
                Return CType(Me("Option_RecentList_Display"),Integer)
            End Get
            Set
                Me("Option_RecentList_Display") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("20")>  _
        Public Property Option_RecentList_Items() As Integer
            Get
                Return CType(Me("Option_RecentList_Items"),Integer)
            End Get
            Set
                Me("Option_RecentList_Items") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Option_FullScreen() As Boolean
            Get
                Return CType(Me("Option_FullScreen"),Boolean)
            End Get
            Set
                Me("Option_FullScreen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("358, 360")>  _
        Public Property Option_NotifyWindow_Size() As Global.System.Drawing.Size
            Get
                Return CType(Me("Option_NotifyWindow_Size"),Global.System.Drawing.Size)
            End Get
            Set
                Me("Option_NotifyWindow_Size") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Community_UserName() As String
            Get
                Return CType(Me("Community_UserName"),String)
            End Get
            Set
                Me("Community_UserName") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Community_UserPassword() As String
            Get
                Return CType(Me("Community_UserPassword"),String)
            End Get
            Set
                Me("Community_UserPassword") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Community_UserEmail() As String
            Get
                Return CType(Me("Community_UserEmail"),String)
            End Get
            Set
                Me("Community_UserEmail") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:2887/Community.asmx")>  _
        Public ReadOnly Property Peek_A_Boo_WSCommunity_Community() As String
            Get
                Return CType(Me("Peek_A_Boo_WSCommunity_Community"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property Option_Max_WindowsToOpen() As Integer
            Get
                Return CType(Me("Option_Max_WindowsToOpen"),Integer)
            End Get
            Set
                Me("Option_Max_WindowsToOpen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Weekly;Start:01/01/2009 11:00:00 PM;On:Monday:;EveryWeek:1")>  _
        Public Property Backup_Schedule() As String
            Get
                Return CType(Me("Backup_Schedule"),String)
            End Get
            Set
                Me("Backup_Schedule") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Backup_Enabled() As Boolean
            Get
                Return CType(Me("Backup_Enabled"),Boolean)
            End Get
            Set
                Me("Backup_Enabled") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Backup_PreviewImages() As Boolean
            Get
                Return CType(Me("Backup_PreviewImages"),Boolean)
            End Get
            Set
                Me("Backup_PreviewImages") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Backup_WebArchives() As Boolean
            Get
                Return CType(Me("Backup_WebArchives"),Boolean)
            End Get
            Set
                Me("Backup_WebArchives") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property BackUp_Location() As String
            Get
                Return CType(Me("BackUp_Location"),String)
            End Get
            Set
                Me("BackUp_Location") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Backup_Last_Time() As Date
            Get
                Return CType(Me("Backup_Last_Time"),Date)
            End Get
            Set
                Me("Backup_Last_Time") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Option_Menu_View_Preview() As Boolean
            Get
                Return CType(Me("Option_Menu_View_Preview"),Boolean)
            End Get
            Set
                Me("Option_Menu_View_Preview") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Option_Base_File_Location() As String
            Get
                Return CType(Me("Option_Base_File_Location"),String)
            End Get
            Set
                Me("Option_Base_File_Location") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property Option_Max_Concurrent_WebCaptures() As Integer
            Get
                Return CType(Me("Option_Max_Concurrent_WebCaptures"),Integer)
            End Get
            Set
                Me("Option_Max_Concurrent_WebCaptures") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-2")>  _
        Public Property Option_NotifyWindow_SliderValue() As Integer
            Get
                Return CType(Me("Option_NotifyWindow_SliderValue"),Integer)
            End Get
            Set
                Me("Option_NotifyWindow_SliderValue") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Option_Advanced_WebCapture_CDO() As Boolean
            Get
                Return CType(Me("Option_Advanced_WebCapture_CDO"),Boolean)
            End Get
            Set
                Me("Option_Advanced_WebCapture_CDO") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Option_Advanced_CaptureBy_MHT() As Boolean
            Get
                Return CType(Me("Option_Advanced_CaptureBy_MHT"),Boolean)
            End Get
            Set
                Me("Option_Advanced_CaptureBy_MHT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("<?xml version=""1.0"" encoding=""utf-16""?>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"<ArrayOfString xmlns:xsi=""http://www.w3.org/2001/XMLSchem"& _ 
            "a-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"">"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"  <string>" & _ 
            "entertainment.msn.com</string>"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"</ArrayOfString>")>  _
        Public Property Option_Advanced_WebsiteList() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("Option_Advanced_WebsiteList"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("Option_Advanced_WebsiteList") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Community_UserID() As String
            Get
                Return CType(Me("Community_UserID"),String)
            End Get
            Set
                Me("Community_UserID") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Option_Print_View() As Integer
            Get
                Return CType(Me("Option_Print_View"),Integer)
            End Get
            Set
                Me("Option_Print_View") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Weekly;Start:01/01/2009 5:00:00 AM;On:Monday:;EveryWeek:1")>  _
        Public Property Update_Default_Services_Check() As String
            Get
                Return CType(Me("Update_Default_Services_Check"),String)
            End Get
            Set
                Me("Update_Default_Services_Check") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Update_Services_Last_RunDate() As Date
            Get
                Return CType(Me("Update_Services_Last_RunDate"),Date)
            End Get
            Set
                Me("Update_Services_Last_RunDate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Option_Update_Notification() As Integer
            Get
                Return CType(Me("Option_Update_Notification"),Integer)
            End Get
            Set
                Me("Option_Update_Notification") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Option_Advanced_Capture_MHT() As Boolean
            Get
                Return CType(Me("Option_Advanced_Capture_MHT"),Boolean)
            End Get
            Set
                Me("Option_Advanced_Capture_MHT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Known_USB_Drives_NotToUse() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("Known_USB_Drives_NotToUse"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("Known_USB_Drives_NotToUse") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Option_Log_Detail() As Boolean
            Get
                Return CType(Me("Option_Log_Detail"),Boolean)
            End Get
            Set
                Me("Option_Log_Detail") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Search_String_List() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("Search_String_List"),Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("Search_String_List") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("30")>  _
        Public Property Search_History_Max() As Integer
            Get
                Return CType(Me("Search_History_Max"),Integer)
            End Get
            Set
                Me("Search_History_Max") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property Option_NotifyWindow_Location() As Global.System.Drawing.Point
            Get
                Return CType(Me("Option_NotifyWindow_Location"),Global.System.Drawing.Point)
            End Get
            Set
                Me("Option_NotifyWindow_Location") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Option_Auto_Tags() As Boolean
            Get
                Return CType(Me("Option_Auto_Tags"),Boolean)
            End Get
            Set
                Me("Option_Auto_Tags") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property Option_Tags_Max_Words() As Integer
            Get
                Return CType(Me("Option_Tags_Max_Words"),Integer)
            End Get
            Set
                Me("Option_Tags_Max_Words") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property Option_Tags_Use_First_Words() As Integer
            Get
                Return CType(Me("Option_Tags_Use_First_Words"),Integer)
            End Get
            Set
                Me("Option_Tags_Use_First_Words") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Option_WindowState() As Integer
            Get
                Return CType(Me("Option_WindowState"),Integer)
            End Get
            Set
                Me("Option_WindowState") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("7")>  _
        Public Property Option_Browser_Filter() As Integer
            Get
                Return CType(Me("Option_Browser_Filter"),Integer)
            End Get
            Set
                Me("Option_Browser_Filter") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property Option_USB_Include_MHTFiles() As Boolean
            Get
                Return CType(Me("Option_USB_Include_MHTFiles"),Boolean)
            End Get
            Set
                Me("Option_USB_Include_MHTFiles") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("auto")>  _
        Public Property Option_Language() As String
            Get
                Return CType(Me("Option_Language"),String)
            End Get
            Set
                Me("Option_Language") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.SolroRa.PeekABoo.Main.My.MySettings
            Get
                Return Global.SolroRa.PeekABoo.Main.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
