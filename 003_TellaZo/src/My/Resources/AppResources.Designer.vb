Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Class AppResources
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("TellaZo.AppResources", GetType(AppResources).Assembly)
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
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Public Shared ReadOnly Property about_copyright() As String
            Get
                Return ResourceManager.GetString("about_copyright", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property about_info() As String
            Get
                Return ResourceManager.GetString("about_info", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property about_license() As String
            Get
                Return ResourceManager.GetString("about_license", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property about_title() As String
            Get
                Return ResourceManager.GetString("about_title", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property addfilename_lbl1() As String
            Get
                Return ResourceManager.GetString("addfilename_lbl1", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property addnewsheet_lbl1() As String
            Get
                Return ResourceManager.GetString("addnewsheet_lbl1", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property addnewsheet_title() As String
            Get
                Return ResourceManager.GetString("addnewsheet_title", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property app_name() As String
            Get
                Return ResourceManager.GetString("app_name", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property btn_cancel() As String
            Get
                Return ResourceManager.GetString("btn_cancel", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property btn_close() As String
            Get
                Return ResourceManager.GetString("btn_close", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property btn_continue() As String
            Get
                Return ResourceManager.GetString("btn_continue", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property btn_delete() As String
            Get
                Return ResourceManager.GetString("btn_delete", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property btn_rename() As String
            Get
                Return ResourceManager.GetString("btn_rename", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property contract_lbl1() As String
            Get
                Return ResourceManager.GetString("contract_lbl1", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property contract_lbl2() As String
            Get
                Return ResourceManager.GetString("contract_lbl2", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property contract_lbl3() As String
            Get
                Return ResourceManager.GetString("contract_lbl3", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property contract_radio_accept() As String
            Get
                Return ResourceManager.GetString("contract_radio_accept", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property contract_radio_not_accept() As String
            Get
                Return ResourceManager.GetString("contract_radio_not_accept", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property copyright() As String
            Get
                Return ResourceManager.GetString("copyright", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property dialog_addicon_filter() As String
            Get
                Return ResourceManager.GetString("dialog_addicon_filter", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property dialog_addicon_title() As String
            Get
                Return ResourceManager.GetString("dialog_addicon_title", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property dialog_addresx_filter() As String
            Get
                Return ResourceManager.GetString("dialog_addresx_filter", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property dialog_export_project_description() As String
            Get
                Return ResourceManager.GetString("dialog_export_project_description", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property dialog_openproject_filter() As String
            Get
                Return ResourceManager.GetString("dialog_openproject_filter", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property dialog_openproject_title() As String
            Get
                Return ResourceManager.GetString("dialog_openproject_title", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property error_applying_saved_lay() As String
            Get
                Return ResourceManager.GetString("error_applying_saved_lay", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property error_ask_delete_ref() As String
            Get
                Return ResourceManager.GetString("error_ask_delete_ref", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property error_cannot_generate_file_not_valid_name() As String
            Get
                Return ResourceManager.GetString("error_cannot_generate_file_not_valid_name", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property error_code() As String
            Get
                Return ResourceManager.GetString("error_code", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property error_export_comp_failed() As String
            Get
                Return ResourceManager.GetString("error_export_comp_failed", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property error_export_same_directory() As String
            Get
                Return ResourceManager.GetString("error_export_same_directory", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property error_export_solution_corrupted() As String
            Get
                Return ResourceManager.GetString("error_export_solution_corrupted", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property error_file_does_not_exists() As String
            Get
                Return ResourceManager.GetString("error_file_does_not_exists", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property error_get_resources() As String
            Get
                Return ResourceManager.GetString("error_get_resources", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property error_icon_not_found() As String
            Get
                Return ResourceManager.GetString("error_icon_not_found", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property error_input_text() As String
            Get
                Return ResourceManager.GetString("error_input_text", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property error_invalid_server_path() As String
            Get
                Return ResourceManager.GetString("error_invalid_server_path", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property error_msg_options_not_found() As String
            Get
                Return ResourceManager.GetString("error_msg_options_not_found", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property error_msg_source_code_alterated() As String
            Get
                Return ResourceManager.GetString("error_msg_source_code_alterated", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property error_project_info() As String
            Get
                Return ResourceManager.GetString("error_project_info", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property error_resource_info() As String
            Get
                Return ResourceManager.GetString("error_resource_info", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property error_solutions_name() As String
            Get
                Return ResourceManager.GetString("error_solutions_name", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property firstrun_lbl2() As String
            Get
                Return ResourceManager.GetString("firstrun_lbl2", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property firstrun_lbl3() As String
            Get
                Return ResourceManager.GetString("firstrun_lbl3", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property firstrun_lbl4() As String
            Get
                Return ResourceManager.GetString("firstrun_lbl4", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property firstrun_lbl5_0() As String
            Get
                Return ResourceManager.GetString("firstrun_lbl5_0", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property firstrun_lbl5_1() As String
            Get
                Return ResourceManager.GetString("firstrun_lbl5_1", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property firstrun_lbl5_2() As String
            Get
                Return ResourceManager.GetString("firstrun_lbl5_2", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property firstrun_lbl6() As String
            Get
                Return ResourceManager.GetString("firstrun_lbl6", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property firstrun_lbl7() As String
            Get
                Return ResourceManager.GetString("firstrun_lbl7", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property info_export_check_solution_integrity() As String
            Get
                Return ResourceManager.GetString("info_export_check_solution_integrity", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property info_export_comp_completed() As String
            Get
                Return ResourceManager.GetString("info_export_comp_completed", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property info_export_copying_file() As String
            Get
                Return ResourceManager.GetString("info_export_copying_file", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property info_export_copying_files() As String
            Get
                Return ResourceManager.GetString("info_export_copying_files", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property info_export_creating_folder() As String
            Get
                Return ResourceManager.GetString("info_export_creating_folder", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property link_license() As String
            Get
                Return ResourceManager.GetString("link_license", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property link_paypal() As String
            Get
                Return ResourceManager.GetString("link_paypal", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property link_privacy() As String
            Get
                Return ResourceManager.GetString("link_privacy", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property link_sample_projects() As String
            Get
                Return ResourceManager.GetString("link_sample_projects", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property link_norvivex() As String
            Get
                Return ResourceManager.GetString("link_norvivex", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property link_garleno() As String
            Get
                Return ResourceManager.GetString("link_garleno", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property logcat_clear() As String
            Get
                Return ResourceManager.GetString("logcat_clear", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property logcat_scroll() As String
            Get
                Return ResourceManager.GetString("logcat_scroll", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property main_errordll() As String
            Get
                Return ResourceManager.GetString("main_errordll", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu_build() As String
            Get
                Return ResourceManager.GetString("menu_build", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu_edit() As String
            Get
                Return ResourceManager.GetString("menu_edit", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu_file() As String
            Get
                Return ResourceManager.GetString("menu_file", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu_help() As String
            Get
                Return ResourceManager.GetString("menu_help", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu_project() As String
            Get
                Return ResourceManager.GetString("menu_project", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu_tools() As String
            Get
                Return ResourceManager.GetString("menu_tools", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu_view() As String
            Get
                Return ResourceManager.GetString("menu_view", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu_window() As String
            Get
                Return ResourceManager.GetString("menu_window", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu1_about() As String
            Get
                Return ResourceManager.GetString("menu1_about", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu1_add_favicon() As String
            Get
                Return ResourceManager.GetString("menu1_add_favicon", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu1_addresource() As String
            Get
                Return ResourceManager.GetString("menu1_addresource", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu1_apply_lay() As String
            Get
                Return ResourceManager.GetString("menu1_apply_lay", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu1_close_all_tabs() As String
            Get
                Return ResourceManager.GetString("menu1_close_all_tabs", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu1_contribute() As String
            Get
                Return ResourceManager.GetString("menu1_contribute", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu1_copy() As String
            Get
                Return ResourceManager.GetString("menu1_copy", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu1_cut() As String
            Get
                Return ResourceManager.GetString("menu1_cut", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu1_deletetext() As String
            Get
                Return ResourceManager.GetString("menu1_deletetext", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu1_explorer() As String
            Get
                Return ResourceManager.GetString("menu1_explorer", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu1_export() As String
            Get
                Return ResourceManager.GetString("menu1_export", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu1_find() As String
            Get
                Return ResourceManager.GetString("menu1_find", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu1_goto() As String
            Get
                Return ResourceManager.GetString("menu1_goto", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu1_manage_lays() As String
            Get
                Return ResourceManager.GetString("menu1_manage_lays", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu1_newfile() As String
            Get
                Return ResourceManager.GetString("menu1_newfile", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu1_newfolder() As String
            Get
                Return ResourceManager.GetString("menu1_newfolder", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu1_newproject() As String
            Get
                Return ResourceManager.GetString("menu1_newproject", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu1_newsvg() As String
            Get
                Return ResourceManager.GetString("menu1_newsvg", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu1_open() As String
            Get
                Return ResourceManager.GetString("menu1_open", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu1_paste() As String
            Get
                Return ResourceManager.GetString("menu1_paste", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu1_privacy() As String
            Get
                Return ResourceManager.GetString("menu1_privacy", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu1_project() As String
            Get
                Return ResourceManager.GetString("menu1_project", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu1_quickreplace() As String
            Get
                Return ResourceManager.GetString("menu1_quickreplace", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu1_quicksearch() As String
            Get
                Return ResourceManager.GetString("menu1_quicksearch", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu1_recent_projects() As String
            Get
                Return ResourceManager.GetString("menu1_recent_projects", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu1_redo() As String
            Get
                Return ResourceManager.GetString("menu1_redo", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu1_sample_projects() As String
            Get
                Return ResourceManager.GetString("menu1_sample_projects", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu1_save() As String
            Get
                Return ResourceManager.GetString("menu1_save", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu1_save_all() As String
            Get
                Return ResourceManager.GetString("menu1_save_all", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu1_save_lay() As String
            Get
                Return ResourceManager.GetString("menu1_save_lay", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu1_selectall() As String
            Get
                Return ResourceManager.GetString("menu1_selectall", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu1_toolbox() As String
            Get
                Return ResourceManager.GetString("menu1_toolbox", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu1_undo() As String
            Get
                Return ResourceManager.GetString("menu1_undo", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property menu1_website() As String
            Get
                Return ResourceManager.GetString("menu1_website", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property newproject_lbl1() As String
            Get
                Return ResourceManager.GetString("newproject_lbl1", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property newproject_lbl2() As String
            Get
                Return ResourceManager.GetString("newproject_lbl2", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property newproject_set_path_default() As String
            Get
                Return ResourceManager.GetString("newproject_set_path_default", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property newproject_title() As String
            Get
                Return ResourceManager.GetString("newproject_title", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property notice_add_icon_first() As String
            Get
                Return ResourceManager.GetString("notice_add_icon_first", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property notice_ask_configure_server() As String
            Get
                Return ResourceManager.GetString("notice_ask_configure_server", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property notice_ask_rename_file() As String
            Get
                Return ResourceManager.GetString("notice_ask_rename_file", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property notice_cannot_turn_into_file() As String
            Get
                Return ResourceManager.GetString("notice_cannot_turn_into_file", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property notice_cannot_turn_into_folder() As String
            Get
                Return ResourceManager.GetString("notice_cannot_turn_into_folder", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property notice_enter_valid_name() As String
            Get
                Return ResourceManager.GetString("notice_enter_valid_name", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property notice_file_not_supported() As String
            Get
                Return ResourceManager.GetString("notice_file_not_supported", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property notice_fill_all() As String
            Get
                Return ResourceManager.GetString("notice_fill_all", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property notice_lang_changes() As String
            Get
                Return ResourceManager.GetString("notice_lang_changes", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property notice_layout_already_exists() As String
            Get
                Return ResourceManager.GetString("notice_layout_already_exists", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property notice_project_exists() As String
            Get
                Return ResourceManager.GetString("notice_project_exists", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property notice_project_loaded_successfully() As String
            Get
                Return ResourceManager.GetString("notice_project_loaded_successfully", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property notice_reinstall_norvivex() As String
            Get
                Return ResourceManager.GetString("notice_reinstall_norvivex", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property notice_resource_exists() As String
            Get
                Return ResourceManager.GetString("notice_resource_exists", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property notice_select_dir() As String
            Get
                Return ResourceManager.GetString("notice_select_dir", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property notice_sheet_exists() As String
            Get
                Return ResourceManager.GetString("notice_sheet_exists", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property setuppath_cb1() As String
            Get
                Return ResourceManager.GetString("setuppath_cb1", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property setuppath_group1() As String
            Get
                Return ResourceManager.GetString("setuppath_group1", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property shortcut_ctrl_shift_e_key() As String
            Get
                Return ResourceManager.GetString("shortcut_ctrl_shift_e_key", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property shortcut_ctrl_shift_n_key() As String
            Get
                Return ResourceManager.GetString("shortcut_ctrl_shift_n_key", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property shortcut_ctrl_shift_s_key() As String
            Get
                Return ResourceManager.GetString("shortcut_ctrl_shift_s_key", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property shortcut_ctrl_shift_t_key() As String
            Get
                Return ResourceManager.GetString("shortcut_ctrl_shift_t_key", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property shortcut_ctrl_shift_z_key() As String
            Get
                Return ResourceManager.GetString("shortcut_ctrl_shift_z_key", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property shortcut_del_key() As String
            Get
                Return ResourceManager.GetString("shortcut_del_key", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property startpage_lbl_new() As String
            Get
                Return ResourceManager.GetString("startpage_lbl_new", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property startpage_lbl_open() As String
            Get
                Return ResourceManager.GetString("startpage_lbl_open", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property startpage_title() As String
            Get
                Return ResourceManager.GetString("startpage_title", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property text_about() As String
            Get
                Return ResourceManager.GetString("text_about", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property text_add_task() As String
            Get
                Return ResourceManager.GetString("text_add_task", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property text_auto_save() As String
            Get
                Return ResourceManager.GetString("text_auto_save", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property text_collapse_all() As String
            Get
                Return ResourceManager.GetString("text_collapse_all", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property text_configure_web_server() As String
            Get
                Return ResourceManager.GetString("text_configure_web_server", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property text_copy_path() As String
            Get
                Return ResourceManager.GetString("text_copy_path", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property text_copy_web_path() As String
            Get
                Return ResourceManager.GetString("text_copy_web_path", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property text_dark_theme() As String
            Get
                Return ResourceManager.GetString("text_dark_theme", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property text_debug() As String
            Get
                Return ResourceManager.GetString("text_debug", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property text_delete() As String
            Get
                Return ResourceManager.GetString("text_delete", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property text_description() As String
            Get
                Return ResourceManager.GetString("text_description", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property text_enable_code_validator() As String
            Get
                Return ResourceManager.GetString("text_enable_code_validator", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property text_error_list() As String
            Get
                Return ResourceManager.GetString("text_error_list", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property text_exit() As String
            Get
                Return ResourceManager.GetString("text_exit", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property text_expand_all() As String
            Get
                Return ResourceManager.GetString("text_expand_all", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property text_language() As String
            Get
                Return ResourceManager.GetString("text_language", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property text_line() As String
            Get
                Return ResourceManager.GetString("text_line", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property text_logcat() As String
            Get
                Return ResourceManager.GetString("text_logcat", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property text_open() As String
            Get
                Return ResourceManager.GetString("text_open", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property text_open_in_explorer() As String
            Get
                Return ResourceManager.GetString("text_open_in_explorer", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property text_options() As String
            Get
                Return ResourceManager.GetString("text_options", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property text_position() As String
            Get
                Return ResourceManager.GetString("text_position", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property text_recent_projects() As String
            Get
                Return ResourceManager.GetString("text_recent_projects", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property text_rename() As String
            Get
                Return ResourceManager.GetString("text_rename", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property text_run() As String
            Get
                Return ResourceManager.GetString("text_run", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property text_run_localhost() As String
            Get
                Return ResourceManager.GetString("text_run_localhost", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property text_saved_lays() As String
            Get
                Return ResourceManager.GetString("text_saved_lays", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property text_task_list() As String
            Get
                Return ResourceManager.GetString("text_task_list", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property text_terminal() As String
            Get
                Return ResourceManager.GetString("text_terminal", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property text_use_web_server() As String
            Get
                Return ResourceManager.GetString("text_use_web_server", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property toolbox_button() As String
            Get
                Return ResourceManager.GetString("toolbox_button", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property toolbox_checkbox() As String
            Get
                Return ResourceManager.GetString("toolbox_checkbox", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property toolbox_description_list() As String
            Get
                Return ResourceManager.GetString("toolbox_description_list", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property toolbox_favicon() As String
            Get
                Return ResourceManager.GetString("toolbox_favicon", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property toolbox_heading() As String
            Get
                Return ResourceManager.GetString("toolbox_heading", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property toolbox_line_break() As String
            Get
                Return ResourceManager.GetString("toolbox_line_break", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property toolbox_ordered_list() As String
            Get
                Return ResourceManager.GetString("toolbox_ordered_list", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property toolbox_radio() As String
            Get
                Return ResourceManager.GetString("toolbox_radio", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property toolbox_unordered_list() As String
            Get
                Return ResourceManager.GetString("toolbox_unordered_list", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property tooltip_manage() As String
            Get
                Return ResourceManager.GetString("tooltip_manage", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property tooltip_new_project() As String
            Get
                Return ResourceManager.GetString("tooltip_new_project", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property tooltip_save() As String
            Get
                Return ResourceManager.GetString("tooltip_save", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property tooltip_save_all() As String
            Get
                Return ResourceManager.GetString("tooltip_save_all", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property use_business() As String
            Get
                Return ResourceManager.GetString("use_business", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property use_individual() As String
            Get
                Return ResourceManager.GetString("use_individual", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property use_scholastic() As String
            Get
                Return ResourceManager.GetString("use_scholastic", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property warning_export_file_not_found() As String
            Get
                Return ResourceManager.GetString("warning_export_file_not_found", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
