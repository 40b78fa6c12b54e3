Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  一个强类型的资源类，用于查找本地化的字符串等。
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Class ResEn
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  返回该类使用的缓存的 ResourceManager 实例。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ppt2.ResEn", GetType(ResEn).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  使用该强类型资源类，为所有资源查找
        '''  重写当前线程的 CurrentUICulture 属性。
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
        
        '''<summary>
        '''  查找 Message{0} 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property About_gui_ClickTutorial() As String
            Get
                Return ResourceManager.GetString("About_gui_ClickTutorial", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Title{1} 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property About_gui_CompanyName() As String
            Get
                Return ResourceManager.GetString("About_gui_CompanyName", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Copyright 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property About_gui_Copyright() As String
            Get
                Return ResourceManager.GetString("About_gui_Copyright", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 OK 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property About_gui_Ok() As String
            Get
                Return ResourceManager.GetString("About_gui_Ok", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 ProductName{2} 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property About_gui_ProductName() As String
            Get
                Return ResourceManager.GetString("About_gui_ProductName", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 About 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property About_gui_Title() As String
            Get
                Return ResourceManager.GetString("About_gui_Title", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Tutorial 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property About_gui_Tutorial() As String
            Get
                Return ResourceManager.GetString("About_gui_Tutorial", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Version{0} 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property About_gui_Version() As String
            Get
                Return ResourceManager.GetString("About_gui_Version", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Website 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property About_gui_WebSite() As String
            Get
                Return ResourceManager.GetString("About_gui_WebSite", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Message：There is no selected file! 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_chageerr_title1() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Title：  × 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_chageerr_title10() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title10", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Message：The input string can not contain”\” the symbol. 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_chageerr_title11() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title11", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Title: 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_chageerr_title12() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title12", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Message：The input string can not contain”/”the symbol. 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_chageerr_title13() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title13", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Title: 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_chageerr_title14() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title14", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Message：The input string can not contain”:”the symbol. 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_chageerr_title15() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title15", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Title: 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_chageerr_title16() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title16", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Message：The input string can not contain”*”the symbol. 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_chageerr_title17() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title17", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Title: 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_chageerr_title18() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title18", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Message：The input string can not contain”?”the symbol and space. 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_chageerr_title2() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Title: 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_chageerr_title3() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Message：The input string can not contain””” the symbol. 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_chageerr_title4() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title4", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Title: 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_chageerr_title5() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title5", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Message：The input string can not contain”&lt;”the symbol. 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_chageerr_title6() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title6", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Title: 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_chageerr_title7() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title7", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Message：The input string can not contain”&gt;”the symbol. 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_chageerr_title8() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title8", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Title: 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_chageerr_title9() As String
            Get
                Return ResourceManager.GetString("Main_chageerr_title9", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Please select file. 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Err_err1() As String
            Get
                Return ResourceManager.GetString("Main_Err_err1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 The output(Intermediate) image directory does not exist. 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Err_err10() As String
            Get
                Return ResourceManager.GetString("Main_Err_err10", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 No ppt/word files are found in the INPUT_FOLDER folder! 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Err_err11() As String
            Get
                Return ResourceManager.GetString("Main_Err_err11", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 The selected file(PPT/WORD) is not exist. 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Err_err2() As String
            Get
                Return ResourceManager.GetString("Main_Err_err2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Please select output directory. 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Err_err3() As String
            Get
                Return ResourceManager.GetString("Main_Err_err3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 The output directory is not exist on your computer. 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Err_err4() As String
            Get
                Return ResourceManager.GetString("Main_Err_err4", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 The output(temp) folder OUTPUT_TEMP is not exist. 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Err_err5() As String
            Get
                Return ResourceManager.GetString("Main_Err_err5", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Your office version is not 2010，Please upgrade. 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Err_err6() As String
            Get
                Return ResourceManager.GetString("Main_Err_err6", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Sorry, the function is temporarily unavailable. We will develop soon. 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Err_err7() As String
            Get
                Return ResourceManager.GetString("Main_Err_err7", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 The wrong picture type. 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Err_err8() As String
            Get
                Return ResourceManager.GetString("Main_Err_err8", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 The wrong PowerPoint type. 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Err_err9() As String
            Get
                Return ResourceManager.GetString("Main_Err_err9", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Error 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Err_tit1() As String
            Get
                Return ResourceManager.GetString("Main_Err_tit1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 The source(PPT/WORD) file is damaged. 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Err_tit10() As String
            Get
                Return ResourceManager.GetString("Main_Err_tit10", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Erro×××× 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Err_tit11() As String
            Get
                Return ResourceManager.GetString("Main_Err_tit11", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 ACTIVEX error 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Err_tit2() As String
            Get
                Return ResourceManager.GetString("Main_Err_tit2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Do not exist!**** 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Err_tit3() As String
            Get
                Return ResourceManager.GetString("Main_Err_tit3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Empty! 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Err_tit4() As String
            Get
                Return ResourceManager.GetString("Main_Err_tit4", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Does not exist!*** 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Err_tit5() As String
            Get
                Return ResourceManager.GetString("Main_Err_tit5", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Does not exist!*** 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Err_tit6() As String
            Get
                Return ResourceManager.GetString("Main_Err_tit6", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Office can not satisfy your requirement 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Err_tit7() As String
            Get
                Return ResourceManager.GetString("Main_Err_tit7", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Sorry 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Err_tit8() As String
            Get
                Return ResourceManager.GetString("Main_Err_tit8", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Wrong type! 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Err_tit9() As String
            Get
                Return ResourceManager.GetString("Main_Err_tit9", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 About 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Gui_About() As String
            Get
                Return ResourceManager.GetString("Main_Gui_About", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Choose directory for the output 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Gui_ChooseDest() As String
            Get
                Return ResourceManager.GetString("Main_Gui_ChooseDest", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 PowerPoint/Word files convert to PNG/JPG/HTML/DOC/XML/TXT/XPS/WMF/EMF/TIFF/GIF... 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Gui_ChooseSource() As String
            Get
                Return ResourceManager.GetString("Main_Gui_ChooseSource", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Destination 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Gui_Dest() As String
            Get
                Return ResourceManager.GetString("Main_Gui_Dest", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Exit 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Gui_Exit() As String
            Get
                Return ResourceManager.GetString("Main_Gui_Exit", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Help 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Gui_Help() As String
            Get
                Return ResourceManager.GetString("Main_Gui_Help", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Option 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Gui_Option() As String
            Get
                Return ResourceManager.GetString("Main_Gui_Option", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 PPTfly is finished,the word output file is： 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Gui_Output1() As String
            Get
                Return ResourceManager.GetString("Main_Gui_Output1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 The total files are converted. The output path is 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Gui_Output2() As String
            Get
                Return ResourceManager.GetString("Main_Gui_Output2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Source 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Gui_Source() As String
            Get
                Return ResourceManager.GetString("Main_Gui_Source", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Please input the destination picture domain(directory). 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Gui_Tip_Dest() As String
            Get
                Return ResourceManager.GetString("Main_Gui_Tip_Dest", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Please choose the source PowerPoint/Word file directory(path,only support office2007-2013)! 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Gui_Tip_Source() As String
            Get
                Return ResourceManager.GetString("Main_Gui_Tip_Source", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Please choose the picture type. 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Gui_Tip_Type() As String
            Get
                Return ResourceManager.GetString("Main_Gui_Tip_Type", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 JPG 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Gui_Tip_Type0() As String
            Get
                Return ResourceManager.GetString("Main_Gui_Tip_Type0", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 PNG 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Gui_Tip_Type1() As String
            Get
                Return ResourceManager.GetString("Main_Gui_Tip_Type1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 BMP 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Gui_Tip_Type2() As String
            Get
                Return ResourceManager.GetString("Main_Gui_Tip_Type2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 TIFF 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Gui_Tip_Type3() As String
            Get
                Return ResourceManager.GetString("Main_Gui_Tip_Type3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 PPTfly 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Gui_Title() As String
            Get
                Return ResourceManager.GetString("Main_Gui_Title", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Output type 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Gui_Type() As String
            Get
                Return ResourceManager.GetString("Main_Gui_Type", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Welcome to use pptfly！ 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Gui_Welcome() As String
            Get
                Return ResourceManager.GetString("Main_Gui_Welcome", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Begin to convert file... 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Status_StateInfo1() As String
            Get
                Return ResourceManager.GetString("Main_Status_StateInfo1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Begin to convert file, once you click the button, the analysis will begin. The bigger the file size is,the longer the analysis time is. Please Wait。。。 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Status_StateInfo2() As String
            Get
                Return ResourceManager.GetString("Main_Status_StateInfo2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 PWS.bmp 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Status_StateInfo3() As String
            Get
                Return ResourceManager.GetString("Main_Status_StateInfo3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 PH.bmp 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Status_StateInfo4() As String
            Get
                Return ResourceManager.GetString("Main_Status_StateInfo4", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 GI.bmp 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Status_StateInfo5() As String
            Get
                Return ResourceManager.GetString("Main_Status_StateInfo5", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 GI.bmp 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Status_StateInfo6() As String
            Get
                Return ResourceManager.GetString("Main_Status_StateInfo6", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 PowerPoint animation background pictures(*.bmp)|*.bmp|Geographic information pictures(*.bmp)|*.bmp 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Type_TypeFilter0() As String
            Get
                Return ResourceManager.GetString("Main_Type_TypeFilter0", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 PowerPoint animation background pictures(*.bmp): PWS.bmp",|*.bmp|Geographic information pictures(*.bmp)|*.bmp|All files (*.* --&gt;|*.* 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Type_TypeFilter1() As String
            Get
                Return ResourceManager.GetString("Main_Type_TypeFilter1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 PowerPoint animation head pictures(*.bmp)|*.bmp|Geographic information pictures(*.bmp)|*.bmp 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Type_TypeFilter2() As String
            Get
                Return ResourceManager.GetString("Main_Type_TypeFilter2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 ProductIntroduction pictures(*.jpg)|*.jpg|Geographic information pictures(*.bmp)|*.bmp 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Type_TypeFilter3() As String
            Get
                Return ResourceManager.GetString("Main_Type_TypeFilter3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 ProductTechnology pictures(*.jpg)|*.jpg|Geographic information pictures(*.Bmp)（*.Bmp） 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Type_TypeFilter4() As String
            Get
                Return ResourceManager.GetString("Main_Type_TypeFilter4", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 PowerPoint animation background pictures 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Type_TypeTitle0() As String
            Get
                Return ResourceManager.GetString("Main_Type_TypeTitle0", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 PowerPoint animation head pictures 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Type_TypeTitle1() As String
            Get
                Return ResourceManager.GetString("Main_Type_TypeTitle1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Product Introduction pictures 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Type_TypeTitle2() As String
            Get
                Return ResourceManager.GetString("Main_Type_TypeTitle2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Product Technology pictures 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Type_TypeTitle3() As String
            Get
                Return ResourceManager.GetString("Main_Type_TypeTitle3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Geographic information pictures 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Main_Type_TypeTitle4() As String
            Get
                Return ResourceManager.GetString("Main_Type_TypeTitle4", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Please choose the size of picture from:110--960. The default value is 180. 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_err_msg1() As String
            Get
                Return ResourceManager.GetString("Option_err_msg1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Please choose the length of picture from:85--540. The default value is 180. 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_err_msg2() As String
            Get
                Return ResourceManager.GetString("Option_err_msg2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Please input the text of picture information into the above textbox. The default text is ‘PPTfly’. 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_err_msg3() As String
            Get
                Return ResourceManager.GetString("Option_err_msg3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Please input the title of word file into the above textbox. The default text is ‘PPTfly’. 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_err_msg4() As String
            Get
                Return ResourceManager.GetString("Option_err_msg4", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Please input the head of word file into the above textbox. The default text is ‘PPTfly’. 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_err_msg5() As String
            Get
                Return ResourceManager.GetString("Option_err_msg5", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Please check the picture type related to the current type. 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_err_msg6() As String
            Get
                Return ResourceManager.GetString("Option_err_msg6", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Please choose different color with the above when you choose the picture type. 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_err_msg7() As String
            Get
                Return ResourceManager.GetString("Option_err_msg7", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Save 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_Apply() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Apply", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Border Spacing (Pixel): 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_Border() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Border", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Cancel 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_Cancel() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Cancel", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Convert All Slides 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_JpgAll() As String
            Get
                Return ResourceManager.GetString("Option_Gui_JpgAll", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Merge Slides and Create a Long Picture 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_JpgCombin() As String
            Get
                Return ResourceManager.GetString("Option_Gui_JpgCombin", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Language： 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_Lang() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Lang", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Margins 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_Margins() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Margins", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 OK 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_Ok() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Ok", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Open other file directory 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_Open() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Open", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Page： 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_Page() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Page", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Height (Pixel): 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_PicHeight() As String
            Get
                Return ResourceManager.GetString("Option_Gui_PicHeight", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Width and Height： 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_PicSize() As String
            Get
                Return ResourceManager.GetString("Option_Gui_PicSize", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Width (Pixel): 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_PicWidth() As String
            Get
                Return ResourceManager.GetString("Option_Gui_PicWidth", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Recommend Option： 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_Recommend() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Recommend", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Spacing (Pixel):  的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_Space() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Space", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Jpeg 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_Tab0() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Tab0", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Word 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_Tab1() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Tab1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Web 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_Tab2() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Tab2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 OML 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_Tab3() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Tab3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Language 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_Tab4() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Tab4", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Option 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_Title() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Title", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Geographic information 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_Txtinfo() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Txtinfo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Single htm and picture 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_Webhtml1() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Webhtml1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Multiple html  and picture 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_WebHtml2() As String
            Get
                Return ResourceManager.GetString("Option_Gui_WebHtml2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 MHT 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_WebMht() As String
            Get
                Return ResourceManager.GetString("Option_Gui_WebMht", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Body： 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_WordBody() As String
            Get
                Return ResourceManager.GetString("Option_Gui_WordBody", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Bold 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_WordBold() As String
            Get
                Return ResourceManager.GetString("Option_Gui_WordBold", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Geographic information 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_WordCustom() As String
            Get
                Return ResourceManager.GetString("Option_Gui_WordCustom", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Default 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_WordDefault() As String
            Get
                Return ResourceManager.GetString("Option_Gui_WordDefault", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Font Family： 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_Wordfont() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Wordfont", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Image： 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_WordPic() As String
            Get
                Return ResourceManager.GetString("Option_Gui_WordPic", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 PPT： 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_Wordppt() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Wordppt", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Color：  的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_WordPptColor() As String
            Get
                Return ResourceManager.GetString("Option_Gui_WordPptColor", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Font Size ： 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_Wordsize() As String
            Get
                Return ResourceManager.GetString("Option_Gui_Wordsize", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Word Body（Template / default template ""，body position）： 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_WordsTitle() As String
            Get
                Return ResourceManager.GetString("Option_Gui_WordsTitle", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Word Title ： 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Option_Gui_WordTitle() As String
            Get
                Return ResourceManager.GetString("Option_Gui_WordTitle", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Continue 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Start_Gui_Continue() As String
            Get
                Return ResourceManager.GetString("Start_Gui_Continue", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Exit 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Start_Gui_Exit() As String
            Get
                Return ResourceManager.GetString("Start_Gui_Exit", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Notice 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Start_Gui_Title() As String
            Get
                Return ResourceManager.GetString("Start_Gui_Title", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Dear， Thank you for using PPTfly！ 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Start_Info_Message1() As String
            Get
                Return ResourceManager.GetString("Start_Info_Message1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Dear，Please follow the tips for the following operation, you can follow the default tips or choose you prefer option to convert file. 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Start_Info_Message2() As String
            Get
                Return ResourceManager.GetString("Start_Info_Message2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Evt: SlideShowNextSlide S: 1270 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Start_Info_PptInfo() As String
            Get
                Return ResourceManager.GetString("Start_Info_PptInfo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Evt: SlideShowPrevSlide 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Start_Info_PptInfoa() As String
            Get
                Return ResourceManager.GetString("Start_Info_PptInfoa", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 PPTfly is currently working with */*.pptx. 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Start_Info_PptInfob() As String
            Get
                Return ResourceManager.GetString("Start_Info_PptInfob", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 PPTfly is busy at the moment. Please wait for a moment！ 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Start_Info_PptInfoc() As String
            Get
                Return ResourceManager.GetString("Start_Info_PptInfoc", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Dear，Please refer to the website for more information. 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Start_Info_ShowMsg1() As String
            Get
                Return ResourceManager.GetString("Start_Info_ShowMsg1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Please check your operation, if you select the wrong option, PPTfly may have mistakes . 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Start_Info_ShowMsg2() As String
            Get
                Return ResourceManager.GetString("Start_Info_ShowMsg2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Please wait for PPTfly to complete this operation, if you work this way several times,you may lose some files. 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Start_Info_ShowMsg3() As String
            Get
                Return ResourceManager.GetString("Start_Info_ShowMsg3", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Hope you have a nice day！ 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Start_Info_ShowMsg4() As String
            Get
                Return ResourceManager.GetString("Start_Info_ShowMsg4", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Event: Documentopen 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Start_Info_WordInfo() As String
            Get
                Return ResourceManager.GetString("Start_Info_WordInfo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 Event:Documentclose 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Start_Info_WordInfoa() As String
            Get
                Return ResourceManager.GetString("Start_Info_WordInfoa", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 PPTfly is currently working with *.docx. 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Start_Info_WordInfob() As String
            Get
                Return ResourceManager.GetString("Start_Info_WordInfob", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  查找 PPTfly is busy at the moment. Please wait for a moment！ 的本地化字符串。
        '''</summary>
        Friend Shared ReadOnly Property Start_Info_WordInfoc() As String
            Get
                Return ResourceManager.GetString("Start_Info_WordInfoc", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
