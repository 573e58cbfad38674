Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("RIOTSCAN.Resources", GetType(Resources).Assembly)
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
        Friend ReadOnly Property AFINN() As String
            Get
                Return ResourceManager.GetString("AFINN", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property Age_Stereotypes_Dictionary() As String
            Get
                Return ResourceManager.GetString("Age_Stereotypes_Dictionary", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property Agitation_Dejection_Dictionary() As String
            Get
                Return ResourceManager.GetString("Agitation_Dejection_Dictionary", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property Analogy_Being_Dictionary() As String
            Get
                Return ResourceManager.GetString("Analogy_Being_Dictionary", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property ANEW_All() As String
            Get
                Return ResourceManager.GetString("ANEW_All", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property ANEW_F() As String
            Get
                Return ResourceManager.GetString("ANEW_F", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property ANEW_M() As String
            Get
                Return ResourceManager.GetString("ANEW_M", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property BodyType_edited() As String
            Get
                Return ResourceManager.GetString("BodyType_edited", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property Brysbaert_Concreteness() As String
            Get
                Return ResourceManager.GetString("Brysbaert_Concreteness", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property Concreteness___Mergenthaler_Suffix() As String
            Get
                Return ResourceManager.GetString("Concreteness___Mergenthaler_Suffix", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property Controlling_Dictionary() As String
            Get
                Return ResourceManager.GetString("Controlling_Dictionary", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property DIC_LSA() As String
            Get
                Return ResourceManager.GetString("DIC_LSA", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property Dolch() As String
            Get
                Return ResourceManager.GetString("Dolch", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property emoticon___keepers() As String
            Get
                Return ResourceManager.GetString("emoticon___keepers", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property emoticons___duplicates_removed() As String
            Get
                Return ResourceManager.GetString("emoticons___duplicates_removed", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property English_Prime() As String
            Get
                Return ResourceManager.GetString("English_Prime", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property Financial_Sentiment_Dictionary() As String
            Get
                Return ResourceManager.GetString("Financial_Sentiment_Dictionary", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property Forest_Value_Dictionary() As String
            Get
                Return ResourceManager.GetString("Forest_Value_Dictionary", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property GeneralInquirerDic() As String
            Get
                Return ResourceManager.GetString("GeneralInquirerDic", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property GLNorms() As String
            Get
                Return ResourceManager.GetString("GLNorms", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property Global_Citizen_Dictionary() As String
            Get
                Return ResourceManager.GetString("Global_Citizen_Dictionary", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property Home_Perceptions_Dictionary() As String
            Get
                Return ResourceManager.GetString("Home_Perceptions_Dictionary", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property LabMT___readable() As String
            Get
                Return ResourceManager.GetString("LabMT___readable", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property Laver_Garry_Dictionary_of_Policy_Position() As String
            Get
                Return ResourceManager.GetString("Laver_Garry_Dictionary_of_Policy_Position", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property Lexicoder_Topic_Dictionary___RIOT() As String
            Get
                Return ResourceManager.GetString("Lexicoder_Topic_Dictionary___RIOT", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property LSD2011_NEG_RIOTMod() As String
            Get
                Return ResourceManager.GetString("LSD2011_NEG_RIOTMod", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property LSD2011_RIOTMod() As String
            Get
                Return ResourceManager.GetString("LSD2011_RIOTMod", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property Mindfulness_Dictionary() As String
            Get
                Return ResourceManager.GetString("Mindfulness_Dictionary", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property Moral_Foundations_Dictionary() As String
            Get
                Return ResourceManager.GetString("Moral_Foundations_Dictionary", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property nounlist() As String
            Get
                Return ResourceManager.GetString("nounlist", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property Onomatopoeia() As String
            Get
                Return ResourceManager.GetString("Onomatopoeia", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property Opinion_Lexicon() As String
            Get
                Return ResourceManager.GetString("Opinion_Lexicon", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property PANASX_RIOT() As String
            Get
                Return ResourceManager.GetString("PANASX_RIOT", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property Privacy_Dictionary___RIOT() As String
            Get
                Return ResourceManager.GetString("Privacy_Dictionary___RIOT", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property qualia___RIOT_MOD() As String
            Get
                Return ResourceManager.GetString("qualia___RIOT_MOD", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property RID_edited() As String
            Get
                Return ResourceManager.GetString("RID_edited", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property Self_Talk_Dictionary() As String
            Get
                Return ResourceManager.GetString("Self_Talk_Dictionary", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property Social_Ties_Dictionary() As String
            Get
                Return ResourceManager.GetString("Social_Ties_Dictionary", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property Toronto_Word_Norms() As String
            Get
                Return ResourceManager.GetString("Toronto_Word_Norms", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property Value_Lexicon() As String
            Get
                Return ResourceManager.GetString("Value_Lexicon", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property WDAL() As String
            Get
                Return ResourceManager.GetString("WDAL", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property Whirlall_Words() As String
            Get
                Return ResourceManager.GetString("Whirlall_Words", resourceCulture)
            End Get
        End Property
        Friend ReadOnly Property WordNet_Concreteness() As String
            Get
                Return ResourceManager.GetString("WordNet_Concreteness", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
