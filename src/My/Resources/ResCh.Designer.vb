Option Strict On
Option Explicit On


Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0")> _
    Friend Class ResCh

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
        End Sub

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ppt2.ResCh", GetType(ResCh).Assembly)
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
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend Shared ReadOnly Property About_gui_ClickTutorial() As String
            Get
                Return ResourceManager.GetString("About_gui_ClickTutorial", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property About_gui_CompanyName() As String
            Get
                Return ResourceManager.GetString("About_gui_CompanyName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property About_gui_Copyright() As String
            Get
                Return ResourceManager.GetString("About_gui_Copyright", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property About_gui_Ok() As String
            Get
                Return ResourceManager.GetString("About_gui_Ok", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property About_gui_ProductName() As String
            Get
                Return ResourceManager.GetString("About_gui_ProductName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property About_gui_Title() As String
            Get
                Return ResourceManager.GetString("About_gui_Title", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property About_gui_Tutorial() As String
            Get
                Return ResourceManager.GetString("About_gui_Tutorial", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property About_gui_Version() As String
            Get
                Return ResourceManager.GetString("About_gui_Version", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property About_gui_WebSite() As String
            Get
                Return ResourceManager.GetString("About_gui_WebSite", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_chageerr_title1() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_chageerr_title10() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title10", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_chageerr_title11() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title11", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_chageerr_title12() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title12", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_chageerr_title13() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title13", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_chageerr_title14() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title14", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_chageerr_title15() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title15", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_chageerr_title16() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title16", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_chageerr_title17() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title17", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_chageerr_title18() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title18", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_chageerr_title2() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_chageerr_title3() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_chageerr_title4() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title4", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_chageerr_title5() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title5", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_chageerr_title6() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title6", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_chageerr_title7() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title7", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_chageerr_title8() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title8", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_chageerr_title9() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title9", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Err_err1() As String
            Get
                Return ResourceManager.GetString("Main_Err_err1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Err_err10() As String
            Get
                Return ResourceManager.GetString("Main_Err_err10", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Err_err11() As String
            Get
                Return ResourceManager.GetString("Main_Err_err11", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Err_err2() As String
            Get
                Return ResourceManager.GetString("Main_Err_err2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Err_err3() As String
            Get
                Return ResourceManager.GetString("Main_Err_err3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Err_err4() As String
            Get
                Return ResourceManager.GetString("Main_Err_err4", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Err_err5() As String
            Get
                Return ResourceManager.GetString("Main_Err_err5", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Err_err6() As String
            Get
                Return ResourceManager.GetString("Main_Err_err6", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Err_err7() As String
            Get
                Return ResourceManager.GetString("Main_Err_err7", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Err_err8() As String
            Get
                Return ResourceManager.GetString("Main_Err_err8", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Err_err9() As String
            Get
                Return ResourceManager.GetString("Main_Err_err9", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Err_tit1() As String
            Get
                Return ResourceManager.GetString("Main_Err_tit1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Err_tit10() As String
            Get
                Return ResourceManager.GetString("Main_Err_tit10", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Err_tit11() As String
            Get
                Return ResourceManager.GetString("Main_Err_tit11", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Err_tit2() As String
            Get
                Return ResourceManager.GetString("Main_Err_tit2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Err_tit3() As String
            Get
                Return ResourceManager.GetString("Main_Err_tit3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Err_tit4() As String
            Get
                Return ResourceManager.GetString("Main_Err_tit4", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Err_tit5() As String
            Get
                Return ResourceManager.GetString("Main_Err_tit5", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Err_tit6() As String
            Get
                Return ResourceManager.GetString("Main_Err_tit6", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Err_tit7() As String
            Get
                Return ResourceManager.GetString("Main_Err_tit7", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Err_tit8() As String
            Get
                Return ResourceManager.GetString("Main_Err_tit8", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Err_tit9() As String
            Get
                Return ResourceManager.GetString("Main_Err_tit9", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Gui_About() As String
            Get
                Return ResourceManager.GetString("Main_Gui_About", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Gui_ChooseDest() As String
            Get
                Return ResourceManager.GetString("Main_Gui_ChooseDest", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Gui_ChooseSource() As String
            Get
                Return ResourceManager.GetString("Main_Gui_ChooseSource", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Gui_Dest() As String
            Get
                Return ResourceManager.GetString("Main_Gui_Dest", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Gui_Exit() As String
            Get
                Return ResourceManager.GetString("Main_Gui_Exit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Gui_Help() As String
            Get
                Return ResourceManager.GetString("Main_Gui_Help", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Gui_Option() As String
            Get
                Return ResourceManager.GetString("Main_Gui_Option", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Gui_Output1() As String
            Get
                Return ResourceManager.GetString("Main_Gui_Output1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Gui_Output2() As String
            Get
                Return ResourceManager.GetString("Main_Gui_Output2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Gui_Source() As String
            Get
                Return ResourceManager.GetString("Main_Gui_Source", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Gui_Tip_Dest() As String
            Get
                Return ResourceManager.GetString("Main_Gui_Tip_Dest", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Gui_Tip_Source() As String
            Get
                Return ResourceManager.GetString("Main_Gui_Tip_Source", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Gui_Tip_Type() As String
            Get
                Return ResourceManager.GetString("Main_Gui_Tip_Type", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Gui_Tip_Type0() As String
            Get
                Return ResourceManager.GetString("Main_Gui_Tip_Type0", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Gui_Tip_Type1() As String
            Get
                Return ResourceManager.GetString("Main_Gui_Tip_Type1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Gui_Tip_Type2() As String
            Get
                Return ResourceManager.GetString("Main_Gui_Tip_Type2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Gui_Tip_Type3() As String
            Get
                Return ResourceManager.GetString("Main_Gui_Tip_Type3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Gui_Title() As String
            Get
                Return ResourceManager.GetString("Main_Gui_Title", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Gui_Type() As String
            Get
                Return ResourceManager.GetString("Main_Gui_Type", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Gui_Welcome() As String
            Get
                Return ResourceManager.GetString("Main_Gui_Welcome", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Status_StateInfo1() As String
            Get
                Return ResourceManager.GetString("Main_Status_StateInfo1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Status_StateInfo2() As String
            Get
                Return ResourceManager.GetString("Main_Status_StateInfo2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Status_StateInfo3() As String
            Get
                Return ResourceManager.GetString("Main_Status_StateInfo3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Status_StateInfo4() As String
            Get
                Return ResourceManager.GetString("Main_Status_StateInfo4", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Status_StateInfo5() As String
            Get
                Return ResourceManager.GetString("Main_Status_StateInfo5", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Status_StateInfo6() As String
            Get
                Return ResourceManager.GetString("Main_Status_StateInfo6", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Type_TypeFilter0() As String
            Get
                Return ResourceManager.GetString("Main_Type_TypeFilter0", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Type_TypeFilter1() As String
            Get
                Return ResourceManager.GetString("Main_Type_TypeFilter1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Type_TypeFilter2() As String
            Get
                Return ResourceManager.GetString("Main_Type_TypeFilter2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Type_TypeFilter3() As String
            Get
                Return ResourceManager.GetString("Main_Type_TypeFilter3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Type_TypeFilter4() As String
            Get
                Return ResourceManager.GetString("Main_Type_TypeFilter4", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Type_TypeTitle0() As String
            Get
                Return ResourceManager.GetString("Main_Type_TypeTitle0", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Type_TypeTitle1() As String
            Get
                Return ResourceManager.GetString("Main_Type_TypeTitle1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Type_TypeTitle2() As String
            Get
                Return ResourceManager.GetString("Main_Type_TypeTitle2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Type_TypeTitle3() As String
            Get
                Return ResourceManager.GetString("Main_Type_TypeTitle3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main_Type_TypeTitle4() As String
            Get
                Return ResourceManager.GetString("Main_Type_TypeTitle4", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_err_msg1() As String
            Get
                Return ResourceManager.GetString("Option_err_msg1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_err_msg2() As String
            Get
                Return ResourceManager.GetString("Option_err_msg2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_err_msg3() As String
            Get
                Return ResourceManager.GetString("Option_err_msg3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_err_msg4() As String
            Get
                Return ResourceManager.GetString("Option_err_msg4", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_err_msg5() As String
            Get
                Return ResourceManager.GetString("Option_err_msg5", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_err_msg6() As String
            Get
                Return ResourceManager.GetString("Option_err_msg6", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_err_msg7() As String
            Get
                Return ResourceManager.GetString("Option_err_msg7", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_Apply() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Apply", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_Border() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Border", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_Cancel() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Cancel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_JpgAll() As String
            Get
                Return ResourceManager.GetString("Option_Gui_JpgAll", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_JpgCombin() As String
            Get
                Return ResourceManager.GetString("Option_Gui_JpgCombin", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_Lang() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Lang", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_Margins() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Margins", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_Ok() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Ok", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_Open() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Open", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_Page() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Page", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_PicHeight() As String
            Get
                Return ResourceManager.GetString("Option_Gui_PicHeight", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_PicSize() As String
            Get
                Return ResourceManager.GetString("Option_Gui_PicSize", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_PicWidth() As String
            Get
                Return ResourceManager.GetString("Option_Gui_PicWidth", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_Recommend() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Recommend", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_Space() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Space", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_Tab0() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Tab0", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_Tab1() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Tab1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_Tab2() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Tab2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_Tab3() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Tab3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_Tab4() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Tab4", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_Title() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Title", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_Txtinfo() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Txtinfo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_Webhtml1() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Webhtml1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_WebHtml2() As String
            Get
                Return ResourceManager.GetString("Option_Gui_WebHtml2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_WebMht() As String
            Get
                Return ResourceManager.GetString("Option_Gui_WebMht", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_WordBody() As String
            Get
                Return ResourceManager.GetString("Option_Gui_WordBody", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_WordBold() As String
            Get
                Return ResourceManager.GetString("Option_Gui_WordBold", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_WordCustom() As String
            Get
                Return ResourceManager.GetString("Option_Gui_WordCustom", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_WordDefault() As String
            Get
                Return ResourceManager.GetString("Option_Gui_WordDefault", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_Wordfont() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Wordfont", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_WordPic() As String
            Get
                Return ResourceManager.GetString("Option_Gui_WordPic", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_Wordppt() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Wordppt", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_WordPptColor() As String
            Get
                Return ResourceManager.GetString("Option_Gui_WordPptColor", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_Wordsize() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Wordsize", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_WordsTitle() As String
            Get
                Return ResourceManager.GetString("Option_Gui_WordsTitle", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Option_Gui_WordTitle() As String
            Get
                Return ResourceManager.GetString("Option_Gui_WordTitle", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Start_Gui_Continue() As String
            Get
                Return ResourceManager.GetString("Start_Gui_Continue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Start_Gui_Exit() As String
            Get
                Return ResourceManager.GetString("Start_Gui_Exit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Start_Gui_Title() As String
            Get
                Return ResourceManager.GetString("Start_Gui_Title", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Start_Info_Message1() As String
            Get
                Return ResourceManager.GetString("Start_Info_Message1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Start_Info_Message2() As String
            Get
                Return ResourceManager.GetString("Start_Info_Message2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Start_Info_PptInfo() As String
            Get
                Return ResourceManager.GetString("Start_Info_PptInfo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Start_Info_PptInfoa() As String
            Get
                Return ResourceManager.GetString("Start_Info_PptInfoa", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Start_Info_PptInfob() As String
            Get
                Return ResourceManager.GetString("Start_Info_PptInfob", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Start_Info_PptInfoc() As String
            Get
                Return ResourceManager.GetString("Start_Info_PptInfoc", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Start_Info_ShowMsg1() As String
            Get
                Return ResourceManager.GetString("Start_Info_ShowMsg1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Start_Info_ShowMsg2() As String
            Get
                Return ResourceManager.GetString("Start_Info_ShowMsg2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Start_Info_ShowMsg3() As String
            Get
                Return ResourceManager.GetString("Start_Info_ShowMsg3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Start_Info_ShowMsg4() As String
            Get
                Return ResourceManager.GetString("Start_Info_ShowMsg4", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Start_Info_WordInfo() As String
            Get
                Return ResourceManager.GetString("Start_Info_WordInfo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Start_Info_WordInfoa() As String
            Get
                Return ResourceManager.GetString("Start_Info_WordInfoa", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Start_Info_WordInfob() As String
            Get
                Return ResourceManager.GetString("Start_Info_WordInfob", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Start_Info_WordInfoc() As String
            Get
                Return ResourceManager.GetString("Start_Info_WordInfoc", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
