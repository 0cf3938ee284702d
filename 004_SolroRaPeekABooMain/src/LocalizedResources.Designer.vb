Option Strict On
Option Explicit On

<Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Friend Module LocalizedResources

    Private resourceMan As Global.System.Resources.ResourceManager

    Private resourceCulture As Global.System.Globalization.CultureInfo

    Friend Function ResourceManagerInstance() As Global.System.Resources.ResourceManager
        If Object.ReferenceEquals(resourceMan, Nothing) Then
            Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager(ResourceStrings.DecodeString(118699695), GetType(LocalizedResources).Assembly)
            resourceMan = temp
        End If
        Return resourceMan
    End Function

    Friend Function GetCulture() As Global.System.Globalization.CultureInfo
        Return resourceCulture
    End Function

    Friend Sub SetCulture(ByVal value As Global.System.Globalization.CultureInfo)
        resourceCulture = value
    End Sub

    Friend Function GetText001() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118737492), resourceCulture)
    End Function

    Friend Function GetText002() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118699764), resourceCulture)
    End Function

    Friend Function GetText003() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118699770), resourceCulture)
    End Function

    Friend Function GetText004() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118722900), resourceCulture)
    End Function

    Friend Function GetText005() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118699752), resourceCulture)
    End Function

    Friend Function GetText006() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118699538), resourceCulture)
    End Function

    Friend Function GetText007() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118699532), resourceCulture)
    End Function

    Friend Function GetText008() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118699557), resourceCulture)
    End Function

    Friend Function GetText009() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118699603), resourceCulture)
    End Function

    Friend Function GetText010() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118699597), resourceCulture)
    End Function

    Friend Function GetText011() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118699645), resourceCulture)
    End Function

    Friend Function GetText012() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118699624), resourceCulture)
    End Function

    Friend Function GetText013() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118699937), resourceCulture)
    End Function

    Friend Function GetText014() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118699978), resourceCulture)
    End Function

    Friend Function GetText015() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118699780), resourceCulture)
    End Function

    Friend Function GetText016() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118699809), resourceCulture)
    End Function

    Friend Function GetText017() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118699860), resourceCulture)
    End Function

    Friend Function GetText018() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118699843), resourceCulture)
    End Function

    Friend Function GetText019() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118699143), resourceCulture)
    End Function

    Friend Function GetText020() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118699194), resourceCulture)
    End Function

    Friend Function GetText021() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118699257), resourceCulture)
    End Function

    Friend Function GetText022() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118699069), resourceCulture)
    End Function

    Friend Function GetText023() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118699054), resourceCulture)
    End Function

    Friend Function GetText024() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118699117), resourceCulture)
    End Function

    Friend Function GetText025() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118699410), resourceCulture)
    End Function

    Friend Function GetText026() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118699479), resourceCulture)
    End Function

    Friend Function GetText027() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118699516), resourceCulture)
    End Function

    Friend Function GetText028() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118699501), resourceCulture)
    End Function

    Friend Function GetText029() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118699265), resourceCulture)
    End Function

    Friend Function GetText030() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118699304), resourceCulture)
    End Function

    Friend Function GetText031() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118699372), resourceCulture)
    End Function

    Friend Function GetText032() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118698651), resourceCulture)
    End Function

    Friend Function GetText033() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118698638), resourceCulture)
    End Function

    Friend Function GetText034() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118698683), resourceCulture)
    End Function

    Friend Function GetText035() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118698697), resourceCulture)
    End Function

    Friend Function GetText036() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118698498), resourceCulture)
    End Function

    Friend Function GetText037() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118698572), resourceCulture)
    End Function

    Friend Function GetText038() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118727483), resourceCulture)
    End Function

    Friend Function GetText039() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118698604), resourceCulture)
    End Function

    Friend Function GetText040() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118698885), resourceCulture)
    End Function

    Friend Function GetText041() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118698895), resourceCulture)
    End Function

    Friend Function GetText042() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118698938), resourceCulture)
    End Function

    Friend Function GetText043() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118698946), resourceCulture)
    End Function

    Friend Function GetText044() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118699005), resourceCulture)
    End Function

    Friend Function GetText045() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118698758), resourceCulture)
    End Function

    Friend Function GetText046() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118698808), resourceCulture)
    End Function

    Friend Function GetText047() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118698826), resourceCulture)
    End Function

    Friend Function GetText048() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118698857), resourceCulture)
    End Function

    Friend Function GetText049() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118696119), resourceCulture)
    End Function

    Friend Function GetText050() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118698136), resourceCulture)
    End Function

    Friend Function GetText051() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118698162), resourceCulture)
    End Function

    Friend Function GetText052() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118724269), resourceCulture)
    End Function

    Friend Function GetText053() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118698150), resourceCulture)
    End Function

    Friend Function GetText054() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118698190), resourceCulture)
    End Function

    Friend Function GetText055() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118698007), resourceCulture)
    End Function

    Friend Function GetText056() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118698022), resourceCulture)
    End Function

    Friend Function GetText057() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118698058), resourceCulture)
    End Function

    Friend Function GetText058() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118698396), resourceCulture)
    End Function

    Friend Function GetText059() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118698402), resourceCulture)
    End Function

    Friend Function GetText060() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118698468), resourceCulture)
    End Function

    Friend Function GetText061() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118698295), resourceCulture)
    End Function

    Friend Function GetText062() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118698359), resourceCulture)
    End Function

    Friend Function GetText063() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118698338), resourceCulture)
    End Function

    Friend Function GetText064() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118701719), resourceCulture)
    End Function

    Friend Function GetText065() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118701700), resourceCulture)
    End Function

    Friend Function GetText066() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118724341), resourceCulture)
    End Function

    Friend Function GetText067() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118701750), resourceCulture)
    End Function

    Friend Function GetText068() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118701781), resourceCulture)
    End Function

    Friend Function GetText069() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118701769), resourceCulture)
    End Function

    Friend Function GetText070() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118701820), resourceCulture)
    End Function

    Friend Function GetText071() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118701584), resourceCulture)
    End Function

    Friend Function GetText072() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118701579), resourceCulture)
    End Function

    Friend Function GetText073() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118701614), resourceCulture)
    End Function

    Friend Function GetText074() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118701643), resourceCulture)
    End Function

    Friend Function GetText075() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118701692), resourceCulture)
    End Function

    Friend Function GetText076() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118727852), resourceCulture)
    End Function

    Friend Function GetText077() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118701975), resourceCulture)
    End Function

    Friend Function GetText078() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118701964), resourceCulture)
    End Function

    Friend Function GetText079() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118702010), resourceCulture)
    End Function

    Friend Function GetText080() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118702068), resourceCulture)
    End Function

    Friend Function GetText081() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118702062), resourceCulture)
    End Function

    Friend Function GetText082() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118701856), resourceCulture)
    End Function

    Friend Function GetText083() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118701892), resourceCulture)
    End Function

    Friend Function GetText084() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118701209), resourceCulture)
    End Function

    Friend Function GetText085() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118701198), resourceCulture)
    End Function

    Friend Function GetText086() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118701242), resourceCulture)
    End Function

    Friend Function GetText087() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118701265), resourceCulture)
    End Function

    Friend Function GetText088() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118701300), resourceCulture)
    End Function

    Friend Function GetText089() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118701282), resourceCulture)
    End Function

    Friend Function GetText090() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118701081), resourceCulture)
    End Function

    Friend Function GetText091() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118701066), resourceCulture)
    End Function

    Friend Function GetText092() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118701103), resourceCulture)
    End Function

    Friend Function GetText093() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118714787), resourceCulture)
    End Function

    Friend Function GetText094() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118701126), resourceCulture)
    End Function

    Friend Function GetText095() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118701460), resourceCulture)
    End Function

    Friend Function GetText096() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118701493), resourceCulture)
    End Function

    Friend Function GetText097() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118701474), resourceCulture)
    End Function

    Friend Function GetText098() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118701540), resourceCulture)
    End Function

    Friend Function GetText099() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118701374), resourceCulture)
    End Function

    Friend Function GetText100() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118701396), resourceCulture)
    End Function

    Friend Function GetText101() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118701388), resourceCulture)
    End Function

    Friend Function GetText102() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118701434), resourceCulture)
    End Function

    Friend Function GetText103() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118700672), resourceCulture)
    End Function

    Friend Function GetText104() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118700729), resourceCulture)
    End Function

    Friend Function GetText105() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118700750), resourceCulture)
    End Function

    Friend Function GetText106() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118700781), resourceCulture)
    End Function

    Friend Function GetText107() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118700545), resourceCulture)
    End Function

    Friend Function GetText108() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118700605), resourceCulture)
    End Function

    Friend Function GetText109() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118700613), resourceCulture)
    End Function

    Friend Function GetText110() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118700663), resourceCulture)
    End Function

    Friend Function GetText111() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118700640), resourceCulture)
    End Function

    Friend Function GetText112() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118700946), resourceCulture)
    End Function

    Friend Function GetText113() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118700942), resourceCulture)
    End Function

    Friend Function GetText114() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118700976), resourceCulture)
    End Function

    Friend Function GetText115() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118700967), resourceCulture)
    End Function

    Friend Function GetText116() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118700974), resourceCulture)
    End Function

    Friend Function GetText117() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118701018), resourceCulture)
    End Function

    Friend Function GetText118() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118701041), resourceCulture)
    End Function

    Friend Function GetText119() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118700803), resourceCulture)
    End Function

    Friend Function GetText120() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118700851), resourceCulture)
    End Function

    Friend Function GetText121() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118700845), resourceCulture)
    End Function

    Friend Function GetText122() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118700892), resourceCulture)
    End Function

    Friend Function GetText123() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118696813), resourceCulture)
    End Function

    Friend Function GetText124() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118700867), resourceCulture)
    End Function

    Friend Function GetText125() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118700902), resourceCulture)
    End Function

    Friend Function GetText126() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118700183), resourceCulture)
    End Function

    Friend Function GetText127() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118700215), resourceCulture)
    End Function

    Friend Function GetText128() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118700197), resourceCulture)
    End Function

    Friend Function GetText129() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118700203), resourceCulture)
    End Function

    Friend Function GetText130() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118700230), resourceCulture)
    End Function

    Friend Function GetText131() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118700285), resourceCulture)
    End Function

    Friend Function GetText132() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118700045), resourceCulture)
    End Function

    Friend Function GetText133() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118700079), resourceCulture)
    End Function

    Friend Function GetText134() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118700129), resourceCulture)
    End Function

    Friend Function GetText135() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118700475), resourceCulture)
    End Function

    Friend Function GetText136() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118700540), resourceCulture)
    End Function

    Friend Function GetText137() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118700293), resourceCulture)
    End Function

    Friend Function GetText138() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118700320), resourceCulture)
    End Function

    Friend Function GetText139() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118700354), resourceCulture)
    End Function

    Friend Function GetText140() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118687376), resourceCulture)
    End Function

    Friend Function GetText141() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118687375), resourceCulture)
    End Function

    Friend Function GetText142() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118687420), resourceCulture)
    End Function

    Friend Function GetText143() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118687455), resourceCulture)
    End Function

    Friend Function GetText144() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118687473), resourceCulture)
    End Function

    Friend Function GetText145() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118687249), resourceCulture)
    End Function

    Friend Function GetText146() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118687242), resourceCulture)
    End Function

    Friend Function GetText147() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118705018), resourceCulture)
    End Function

    Friend Function GetText148() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118687314), resourceCulture)
    End Function

    Friend Function GetText149() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118687304), resourceCulture)
    End Function

    Friend Function GetText150() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118687357), resourceCulture)
    End Function

    Friend Function GetText151() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118687634), resourceCulture)
    End Function

    Friend Function GetText152() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118687618), resourceCulture)
    End Function

    Friend Function GetText153() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118687655), resourceCulture)
    End Function

    Friend Function GetText154() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118687737), resourceCulture)
    End Function

    Friend Function GetText155() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118687514), resourceCulture)
    End Function

    Friend Function GetText156() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118687533), resourceCulture)
    End Function

    Friend Function GetText157() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118687582), resourceCulture)
    End Function

    Friend Function GetText158() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118737395), resourceCulture)
    End Function

    Friend Function GetText159() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118687566), resourceCulture)
    End Function

    Friend Function GetText160() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118687593), resourceCulture)
    End Function

    Friend Function GetText161() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686873), resourceCulture)
    End Function

    Friend Function GetText162() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686897), resourceCulture)
    End Function

    Friend Function GetText163() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686929), resourceCulture)
    End Function

    Friend Function GetText164() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686924), resourceCulture)
    End Function

    Friend Function GetText165() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686952), resourceCulture)
    End Function

    Friend Function GetText166() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686764), resourceCulture)
    End Function

    Friend Function GetText167() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686797), resourceCulture)
    End Function

    Friend Function GetText168() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686844), resourceCulture)
    End Function

    Friend Function GetText169() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686818), resourceCulture)
    End Function

    Friend Function GetText170() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118687153), resourceCulture)
    End Function

    Friend Function GetText171() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118687137), resourceCulture)
    End Function

    Friend Function GetText172() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118687198), resourceCulture)
    End Function

    Friend Function GetText173() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118687212), resourceCulture)
    End Function

    Friend Function GetText174() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686988), resourceCulture)
    End Function

    Friend Function GetText175() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118687014), resourceCulture)
    End Function

    Friend Function GetText176() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118687063), resourceCulture)
    End Function

    Friend Function GetText177() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118687097), resourceCulture)
    End Function

    Friend Function GetText178() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686362), resourceCulture)
    End Function

    Friend Function GetText179() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686425), resourceCulture)
    End Function

    Friend Function GetText180() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686461), resourceCulture)
    End Function

    Friend Function GetText181() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686239), resourceCulture)
    End Function

    Friend Function GetText182() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118729593), resourceCulture)
    End Function

    Friend Function GetText183() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686289), resourceCulture)
    End Function

    Friend Function GetText184() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686281), resourceCulture)
    End Function

    Friend Function GetText185() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686309), resourceCulture)
    End Function

    Friend Function GetText186() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686608), resourceCulture)
    End Function

    Friend Function GetText187() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686607), resourceCulture)
    End Function

    Friend Function GetText188() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686655), resourceCulture)
    End Function

    Friend Function GetText189() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686624), resourceCulture)
    End Function

    Friend Function GetText190() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686663), resourceCulture)
    End Function

    Friend Function GetText191() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118735841), resourceCulture)
    End Function

    Friend Function GetText192() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118745858), resourceCulture)
    End Function

    Friend Function GetText193() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686711), resourceCulture)
    End Function

    Friend Function GetText194() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686690), resourceCulture)
    End Function

    Friend Function GetText195() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686470), resourceCulture)
    End Function

    Friend Function GetText196() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686552), resourceCulture)
    End Function

    Friend Function GetText197() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686538), resourceCulture)
    End Function

    Friend Function GetText198() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686586), resourceCulture)
    End Function

    Friend Function GetText199() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685854), resourceCulture)
    End Function

    Friend Function GetText200() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685878), resourceCulture)
    End Function

    Friend Function GetText201() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685856), resourceCulture)
    End Function

    Friend Function GetText202() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685919), resourceCulture)
    End Function

    Friend Function GetText203() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685889), resourceCulture)
    End Function

    Friend Function GetText204() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685898), resourceCulture)
    End Function

    Friend Function GetText205() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685935), resourceCulture)
    End Function

    Friend Function GetText206() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685744), resourceCulture)
    End Function

    Friend Function GetText207() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685732), resourceCulture)
    End Function

    Friend Function GetText208() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685742), resourceCulture)
    End Function

    Friend Function GetText209() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685779), resourceCulture)
    End Function

    Friend Function GetText210() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685767), resourceCulture)
    End Function

    Friend Function GetText211() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685811), resourceCulture)
    End Function

    Friend Function GetText212() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685792), resourceCulture)
    End Function

    Friend Function GetText213() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686082), resourceCulture)
    End Function

    Friend Function GetText214() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686130), resourceCulture)
    End Function

    Friend Function GetText215() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686124), resourceCulture)
    End Function

    Friend Function GetText216() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686173), resourceCulture)
    End Function

    Friend Function GetText217() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118724125), resourceCulture)
    End Function

    Friend Function GetText218() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686158), resourceCulture)
    End Function

    Friend Function GetText219() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686177), resourceCulture)
    End Function

    Friend Function GetText220() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685974), resourceCulture)
    End Function

    Friend Function GetText221() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685952), resourceCulture)
    End Function

    Friend Function GetText222() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686007), resourceCulture)
    End Function

    Friend Function GetText223() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685994), resourceCulture)
    End Function

    Friend Function GetText224() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686017), resourceCulture)
    End Function

    Friend Function GetText225() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118686071), resourceCulture)
    End Function

    Friend Function GetText226() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118689426), resourceCulture)
    End Function

    Friend Function GetText227() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118689463), resourceCulture)
    End Function

    Friend Function GetText228() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118689493), resourceCulture)
    End Function

    Friend Function GetText229() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118689525), resourceCulture)
    End Function

    Friend Function GetText230() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118689288), resourceCulture)
    End Function

    Friend Function GetText231() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118689373), resourceCulture)
    End Function

    Friend Function GetText232() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118689394), resourceCulture)
    End Function

    Friend Function GetText233() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118746969), resourceCulture)
    End Function

    Friend Function GetText234() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118689387), resourceCulture)
    End Function

    Friend Function GetText235() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118689725), resourceCulture)
    End Function

    Friend Function GetText236() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118689710), resourceCulture)
    End Function

    Friend Function GetText237() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118689756), resourceCulture)
    End Function

    Friend Function GetText238() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118689742), resourceCulture)
    End Function

    Friend Function GetText239() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118689761), resourceCulture)
    End Function

    Friend Function GetText240() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118689553), resourceCulture)
    End Function

    Friend Function GetText241() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118689544), resourceCulture)
    End Function

    Friend Function GetText242() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118702144), resourceCulture)
    End Function

    Friend Function GetText243() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118689572), resourceCulture)
    End Function

    Friend Function GetText244() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118689626), resourceCulture)
    End Function

    Friend Function GetText245() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118689651), resourceCulture)
    End Function

    Friend Function GetText246() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118688914), resourceCulture)
    End Function

    Friend Function GetText247() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118688947), resourceCulture)
    End Function

    Friend Function GetText248() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118688991), resourceCulture)
    End Function

    Friend Function GetText249() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118689016), resourceCulture)
    End Function

    Friend Function GetText250() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118688770), resourceCulture)
    End Function

    Friend Function GetText251() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118688810), resourceCulture)
    End Function

    Friend Function GetText252() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118688895), resourceCulture)
    End Function

    Friend Function GetText253() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118689202), resourceCulture)
    End Function

    Friend Function GetText254() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118689246), resourceCulture)
    End Function

    Friend Function GetText255() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118689269), resourceCulture)
    End Function

    Friend Function GetText256() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118689030), resourceCulture)
    End Function

    Friend Function GetText257() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118689114), resourceCulture)
    End Function

    Friend Function GetText258() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118688405), resourceCulture)
    End Function

    Friend Function GetText259() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118688386), resourceCulture)
    End Function

    Friend Function GetText260() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118688421), resourceCulture)
    End Function

    Friend Function GetText261() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118688475), resourceCulture)
    End Function

    Friend Function GetText262() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118688484), resourceCulture)
    End Function

    Friend Function GetText263() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118688269), resourceCulture)
    End Function

    Friend Function GetText264() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118688303), resourceCulture)
    End Function

    Friend Function GetText265() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118688322), resourceCulture)
    End Function

    Friend Function GetText266() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118688661), resourceCulture)
    End Function

    Friend Function GetText267() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118688693), resourceCulture)
    End Function

    Friend Function GetText268() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118688723), resourceCulture)
    End Function

    Friend Function GetText269() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118688533), resourceCulture)
    End Function

    Friend Function GetText270() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118688523), resourceCulture)
    End Function

    Friend Function GetText271() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118688598), resourceCulture)
    End Function

    Friend Function GetText272() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118688637), resourceCulture)
    End Function

    Friend Function GetText273() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118687895), resourceCulture)
    End Function

    Friend Function GetText274() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118687932), resourceCulture)
    End Function

    Friend Function GetText275() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118687945), resourceCulture)
    End Function

    Friend Function GetText276() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118687752), resourceCulture)
    End Function

    Friend Function GetText277() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118687836), resourceCulture)
    End Function

    Friend Function GetText278() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118688150), resourceCulture)
    End Function

    Friend Function GetText279() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118688164), resourceCulture)
    End Function

    Friend Function GetText280() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118688193), resourceCulture)
    End Function

    Friend Function GetText281() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118688026), resourceCulture)
    End Function

    Friend Function GetText282() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118688088), resourceCulture)
    End Function

    Friend Function GetText283() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118688107), resourceCulture)
    End Function

    Friend Function GetText284() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118691501), resourceCulture)
    End Function

    Friend Function GetText285() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118691556), resourceCulture)
    End Function

    Friend Function GetText286() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118691387), resourceCulture)
    End Function

    Friend Function GetText287() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118691452), resourceCulture)
    End Function

    Friend Function GetText288() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118691726), resourceCulture)
    End Function

    Friend Function GetText289() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118691768), resourceCulture)
    End Function

    Friend Function GetText290() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118691785), resourceCulture)
    End Function

    Friend Function GetText291() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118691602), resourceCulture)
    End Function

    Friend Function GetText292() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118691665), resourceCulture)
    End Function

    Friend Function GetText293() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118691705), resourceCulture)
    End Function

    Friend Function GetText294() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118691005), resourceCulture)
    End Function

    Friend Function GetText295() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118691033), resourceCulture)
    End Function

    Friend Function GetText296() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118691052), resourceCulture)
    End Function

    Friend Function GetText297() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118690870), resourceCulture)
    End Function

    Friend Function GetText298() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118690904), resourceCulture)
    End Function

    Friend Function GetText299() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118690914), resourceCulture)
    End Function

    Friend Function GetText300() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118691236), resourceCulture)
    End Function

    Friend Function GetText301() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118691273), resourceCulture)
    End Function

    Friend Function GetText302() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118691095), resourceCulture)
    End Function

    Friend Function GetText303() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118691153), resourceCulture)
    End Function

    Friend Function GetText304() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118745983), resourceCulture)
    End Function

    Friend Function GetText305() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118691183), resourceCulture)
    End Function

    Friend Function GetText306() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118690441), resourceCulture)
    End Function

    Friend Function GetText307() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118690489), resourceCulture)
    End Function

    Friend Function GetText308() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118690522), resourceCulture)
    End Function

    Friend Function GetText309() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118690549), resourceCulture)
    End Function

    Friend Function GetText310() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118690323), resourceCulture)
    End Function

    Friend Function GetText311() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118690352), resourceCulture)
    End Function

    Friend Function GetText312() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118690340), resourceCulture)
    End Function

    Friend Function GetText313() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118690347), resourceCulture)
    End Function

    Friend Function GetText314() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118690381), resourceCulture)
    End Function

    Friend Function GetText315() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118690428), resourceCulture)
    End Function

    Friend Function GetText316() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118690414), resourceCulture)
    End Function

    Friend Function GetText317() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118690706), resourceCulture)
    End Function

    Friend Function GetText318() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118690694), resourceCulture)
    End Function

    Friend Function GetText319() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118690739), resourceCulture)
    End Function

    Friend Function GetText320() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118690769), resourceCulture)
    End Function

    Friend Function GetText321() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118690795), resourceCulture)
    End Function

    Friend Function GetText322() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118690560), resourceCulture)
    End Function

    Friend Function GetText323() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118690650), resourceCulture)
    End Function

    Friend Function GetText324() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118690686), resourceCulture)
    End Function

    Friend Function GetText325() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118689934), resourceCulture)
    End Function

    Friend Function GetText326() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118690002), resourceCulture)
    End Function

    Friend Function GetText327() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118690016), resourceCulture)
    End Function

    Friend Function GetText328() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118743841), resourceCulture)
    End Function

    Friend Function GetText329() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118689849), resourceCulture)
    End Function

    Friend Function GetText330() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118689838), resourceCulture)
    End Function

    Friend Function GetText331() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118689882), resourceCulture)
    End Function

    Friend Function GetText332() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118689894), resourceCulture)
    End Function

    Friend Function GetText333() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118690202), resourceCulture)
    End Function

    Friend Function GetText334() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118690234), resourceCulture)
    End Function

    Friend Function GetText335() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118690270), resourceCulture)
    End Function

    Friend Function GetText336() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118690253), resourceCulture)
    End Function

    Friend Function GetText337() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118690272), resourceCulture)
    End Function

    Friend Function GetText338() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118690057), resourceCulture)
    End Function

    Friend Function GetText339() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118690140), resourceCulture)
    End Function

    Friend Function GetText340() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118690174), resourceCulture)
    End Function

    Friend Function GetText341() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118693533), resourceCulture)
    End Function

    Friend Function GetText342() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118693584), resourceCulture)
    End Function

    Friend Function GetText343() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118693579), resourceCulture)
    End Function

    Friend Function GetText344() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118693612), resourceCulture)
    End Function

    Friend Function GetText345() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118693431), resourceCulture)
    End Function

    Friend Function GetText346() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118693422), resourceCulture)
    End Function

    Friend Function GetText347() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118693455), resourceCulture)
    End Function

    Friend Function GetText348() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118693786), resourceCulture)
    End Function

    Friend Function GetText349() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118693802), resourceCulture)
    End Function

    Friend Function GetText350() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118693838), resourceCulture)
    End Function

    Friend Function GetText351() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118693859), resourceCulture)
    End Function

    Friend Function GetText352() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118693636), resourceCulture)
    End Function

    Friend Function GetText353() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118693669), resourceCulture)
    End Function

    Friend Function GetText354() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118693759), resourceCulture)
    End Function

    Friend Function GetText355() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118693018), resourceCulture)
    End Function

    Friend Function GetText356() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118693043), resourceCulture)
    End Function

    Friend Function GetText357() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118693024), resourceCulture)
    End Function

    Friend Function GetText358() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118693063), resourceCulture)
    End Function

    Friend Function GetText359() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118693115), resourceCulture)
    End Function

    Friend Function GetText360() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118692893), resourceCulture)
    End Function

    Friend Function GetText361() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118692914), resourceCulture)
    End Function

    Friend Function GetText362() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118692947), resourceCulture)
    End Function

    Friend Function GetText363() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118692977), resourceCulture)
    End Function

    Friend Function GetText364() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118692970), resourceCulture)
    End Function

    Friend Function GetText365() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118693250), resourceCulture)
    End Function

    Friend Function GetText366() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118693284), resourceCulture)
    End Function

    Friend Function GetText367() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118693342), resourceCulture)
    End Function

    Friend Function GetText368() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118693360), resourceCulture)
    End Function

    Friend Function GetText369() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118693358), resourceCulture)
    End Function

    Friend Function GetText370() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118693121), resourceCulture)
    End Function

    Friend Function GetText371() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118693160), resourceCulture)
    End Function

    Friend Function GetText372() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118693197), resourceCulture)
    End Function

    Friend Function GetText373() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118693221), resourceCulture)
    End Function

    Friend Function GetText374() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118692507), resourceCulture)
    End Function

    Friend Function GetText375() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118692517), resourceCulture)
    End Function

    Friend Function GetText376() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118692548), resourceCulture)
    End Function

    Friend Function GetText377() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118692602), resourceCulture)
    End Function

    Friend Function GetText378() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118692356), resourceCulture)
    End Function

    Friend Function GetText379() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118692392), resourceCulture)
    End Function

    Friend Function GetText380() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118692464), resourceCulture)
    End Function

    Friend Function GetText381() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118692750), resourceCulture)
    End Function

    Friend Function GetText382() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118692830), resourceCulture)
    End Function

    Friend Function GetText383() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118692840), resourceCulture)
    End Function

    Friend Function GetText384() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118692666), resourceCulture)
    End Function

    Friend Function GetText385() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118692654), resourceCulture)
    End Function

    Friend Function GetText386() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118692703), resourceCulture)
    End Function

    Friend Function GetText387() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118692686), resourceCulture)
    End Function

    Friend Function GetText388() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118692722), resourceCulture)
    End Function

    Friend Function GetText389() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118692712), resourceCulture)
    End Function

    Friend Function GetText390() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118691973), resourceCulture)
    End Function

    Friend Function GetText391() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118692027), resourceCulture)
    End Function

    Friend Function GetText392() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118692008), resourceCulture)
    End Function

    Friend Function GetText393() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118692063), resourceCulture)
    End Function

    Friend Function GetText394() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118692085), resourceCulture)
    End Function

    Friend Function GetText395() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118692073), resourceCulture)
    End Function

    Friend Function GetText396() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118691850), resourceCulture)
    End Function

    Friend Function GetText397() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118691926), resourceCulture)
    End Function

    Friend Function GetText398() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118691912), resourceCulture)
    End Function

    Friend Function GetText399() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118692243), resourceCulture)
    End Function

    Friend Function GetText400() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118692275), resourceCulture)
    End Function

    Friend Function GetText401() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118692304), resourceCulture)
    End Function

    Friend Function GetText402() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118692297), resourceCulture)
    End Function

    Friend Function GetText403() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118692320), resourceCulture)
    End Function

    Friend Function GetText404() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118692147), resourceCulture)
    End Function

    Friend Function GetText405() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118692178), resourceCulture)
    End Function

    Friend Function GetText406() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118692171), resourceCulture)
    End Function

    Friend Function GetText407() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118692205), resourceCulture)
    End Function

    Friend Function GetText408() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679209), resourceCulture)
    End Function

    Friend Function GetText409() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679258), resourceCulture)
    End Function

    Friend Function GetText410() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679293), resourceCulture)
    End Function

    Friend Function GetText411() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679059), resourceCulture)
    End Function

    Friend Function GetText412() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679095), resourceCulture)
    End Function

    Friend Function GetText413() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679125), resourceCulture)
    End Function

    Friend Function GetText414() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679107), resourceCulture)
    End Function

    Friend Function GetText415() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679162), resourceCulture)
    End Function

    Friend Function GetText416() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679428), resourceCulture)
    End Function

    Friend Function GetText417() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679482), resourceCulture)
    End Function

    Friend Function GetText418() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679466), resourceCulture)
    End Function

    Friend Function GetText419() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679497), resourceCulture)
    End Function

    Friend Function GetText420() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118724273), resourceCulture)
    End Function

    Friend Function GetText421() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679535), resourceCulture)
    End Function

    Friend Function GetText422() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679324), resourceCulture)
    End Function

    Friend Function GetText423() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679297), resourceCulture)
    End Function

    Friend Function GetText424() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679346), resourceCulture)
    End Function

    Friend Function GetText425() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679338), resourceCulture)
    End Function

    Friend Function GetText426() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679396), resourceCulture)
    End Function

    Friend Function GetText427() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678683), resourceCulture)
    End Function

    Friend Function GetText428() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678710), resourceCulture)
    End Function

    Friend Function GetText429() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678724), resourceCulture)
    End Function

    Friend Function GetText430() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678729), resourceCulture)
    End Function

    Friend Function GetText431() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678559), resourceCulture)
    End Function

    Friend Function GetText432() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678579), resourceCulture)
    End Function

    Friend Function GetText433() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118705079), resourceCulture)
    End Function

    Friend Function GetText434() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678566), resourceCulture)
    End Function

    Friend Function GetText435() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678615), resourceCulture)
    End Function

    Friend Function GetText436() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678604), resourceCulture)
    End Function

    Friend Function GetText437() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678628), resourceCulture)
    End Function

    Friend Function GetText438() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118722315), resourceCulture)
    End Function

    Friend Function GetText439() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678971), resourceCulture)
    End Function

    Friend Function GetText440() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678955), resourceCulture)
    End Function

    Friend Function GetText441() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679003), resourceCulture)
    End Function

    Friend Function GetText442() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679036), resourceCulture)
    End Function

    Friend Function GetText443() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679021), resourceCulture)
    End Function

    Friend Function GetText444() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678791), resourceCulture)
    End Function

    Friend Function GetText445() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678794), resourceCulture)
    End Function

    Friend Function GetText446() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678818), resourceCulture)
    End Function

    Friend Function GetText447() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678878), resourceCulture)
    End Function

    Friend Function GetText448() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678911), resourceCulture)
    End Function

    Friend Function GetText449() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678167), resourceCulture)
    End Function

    Friend Function GetText450() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678184), resourceCulture)
    End Function

    Friend Function GetText451() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678235), resourceCulture)
    End Function

    Friend Function GetText452() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678222), resourceCulture)
    End Function

    Friend Function GetText453() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118720868), resourceCulture)
    End Function

    Friend Function GetText454() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678269), resourceCulture)
    End Function

    Friend Function GetText455() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678255), resourceCulture)
    End Function

    Friend Function GetText456() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678018), resourceCulture)
    End Function

    Friend Function GetText457() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678071), resourceCulture)
    End Function

    Friend Function GetText458() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678052), resourceCulture)
    End Function

    Friend Function GetText459() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678087), resourceCulture)
    End Function

    Friend Function GetText460() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678135), resourceCulture)
    End Function

    Friend Function GetText461() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678462), resourceCulture)
    End Function

    Friend Function GetText462() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678445), resourceCulture)
    End Function

    Friend Function GetText463() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678482), resourceCulture)
    End Function

    Friend Function GetText464() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678466), resourceCulture)
    End Function

    Friend Function GetText465() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678513), resourceCulture)
    End Function

    Friend Function GetText466() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678498), resourceCulture)
    End Function

    Friend Function GetText467() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678297), resourceCulture)
    End Function

    Friend Function GetText468() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678281), resourceCulture)
    End Function

    Friend Function GetText469() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678330), resourceCulture)
    End Function

    Friend Function GetText470() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678353), resourceCulture)
    End Function

    Friend Function GetText471() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678362), resourceCulture)
    End Function

    Friend Function GetText472() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678351), resourceCulture)
    End Function

    Friend Function GetText473() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678372), resourceCulture)
    End Function

    Friend Function GetText474() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118677686), resourceCulture)
    End Function

    Friend Function GetText475() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118677667), resourceCulture)
    End Function

    Friend Function GetText476() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118677732), resourceCulture)
    End Function

    Friend Function GetText477() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118677528), resourceCulture)
    End Function

    Friend Function GetText478() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118677561), resourceCulture)
    End Function

    Friend Function GetText479() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118677618), resourceCulture)
    End Function

    Friend Function GetText480() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118677894), resourceCulture)
    End Function

    Friend Function GetText481() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118677951), resourceCulture)
    End Function

    Friend Function GetText482() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118677923), resourceCulture)
    End Function

    Friend Function GetText483() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118678001), resourceCulture)
    End Function

    Friend Function GetText484() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118677990), resourceCulture)
    End Function

    Friend Function GetText485() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118677788), resourceCulture)
    End Function

    Friend Function GetText486() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118677771), resourceCulture)
    End Function

    Friend Function GetText487() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118677819), resourceCulture)
    End Function

    Friend Function GetText488() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118677882), resourceCulture)
    End Function

    Friend Function GetText489() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118677864), resourceCulture)
    End Function

    Friend Function GetText490() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681242), resourceCulture)
    End Function

    Friend Function GetText491() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681264), resourceCulture)
    End Function

    Friend Function GetText492() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681262), resourceCulture)
    End Function

    Friend Function GetText493() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681291), resourceCulture)
    End Function

    Friend Function GetText494() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681325), resourceCulture)
    End Function

    Friend Function GetText495() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681140), resourceCulture)
    End Function

    Friend Function GetText496() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681176), resourceCulture)
    End Function

    Friend Function GetText497() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681203), resourceCulture)
    End Function

    Friend Function GetText498() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681491), resourceCulture)
    End Function

    Friend Function GetText499() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681525), resourceCulture)
    End Function

    Friend Function GetText500() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681548), resourceCulture)
    End Function

    Friend Function GetText501() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681579), resourceCulture)
    End Function

    Friend Function GetText502() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681369), resourceCulture)
    End Function

    Friend Function GetText503() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681427), resourceCulture)
    End Function

    Friend Function GetText504() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681409), resourceCulture)
    End Function

    Friend Function GetText505() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681458), resourceCulture)
    End Function

    Friend Function GetText506() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681449), resourceCulture)
    End Function

    Friend Function GetText507() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680741), resourceCulture)
    End Function

    Friend Function GetText508() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680785), resourceCulture)
    End Function

    Friend Function GetText509() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680774), resourceCulture)
    End Function

    Friend Function GetText510() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680831), resourceCulture)
    End Function

    Friend Function GetText511() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680581), resourceCulture)
    End Function

    Friend Function GetText512() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680616), resourceCulture)
    End Function

    Friend Function GetText513() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680643), resourceCulture)
    End Function

    Friend Function GetText514() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680701), resourceCulture)
    End Function

    Friend Function GetText515() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680971), resourceCulture)
    End Function

    Friend Function GetText516() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681037), resourceCulture)
    End Function

    Friend Function GetText517() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681061), resourceCulture)
    End Function

    Friend Function GetText518() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680844), resourceCulture)
    End Function

    Friend Function GetText519() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680871), resourceCulture)
    End Function

    Friend Function GetText520() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118724239), resourceCulture)
    End Function

    Friend Function GetText521() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680906), resourceCulture)
    End Function

    Friend Function GetText522() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680959), resourceCulture)
    End Function

    Friend Function GetText523() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680192), resourceCulture)
    End Function

    Friend Function GetText524() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680261), resourceCulture)
    End Function

    Friend Function GetText525() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680314), resourceCulture)
    End Function

    Friend Function GetText526() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118724291), resourceCulture)
    End Function

    Friend Function GetText527() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118724313), resourceCulture)
    End Function

    Friend Function GetText528() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680066), resourceCulture)
    End Function

    Friend Function GetText529() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680127), resourceCulture)
    End Function

    Friend Function GetText530() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680150), resourceCulture)
    End Function

    Friend Function GetText531() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680137), resourceCulture)
    End Function

    Friend Function GetText532() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680160), resourceCulture)
    End Function

    Friend Function GetText533() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680475), resourceCulture)
    End Function

    Friend Function GetText534() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680498), resourceCulture)
    End Function

    Friend Function GetText535() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118735059), resourceCulture)
    End Function

    Friend Function GetText536() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680491), resourceCulture)
    End Function

    Friend Function GetText537() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680526), resourceCulture)
    End Function

    Friend Function GetText538() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680563), resourceCulture)
    End Function

    Friend Function GetText539() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680556), resourceCulture)
    End Function

    Friend Function GetText540() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680345), resourceCulture)
    End Function

    Friend Function GetText541() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680375), resourceCulture)
    End Function

    Friend Function GetText542() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680356), resourceCulture)
    End Function

    Friend Function GetText543() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680407), resourceCulture)
    End Function

    Friend Function GetText544() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680387), resourceCulture)
    End Function

    Friend Function GetText545() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680447), resourceCulture)
    End Function

    Friend Function GetText546() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680418), resourceCulture)
    End Function

    Friend Function GetText547() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679702), resourceCulture)
    End Function

    Friend Function GetText548() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679729), resourceCulture)
    End Function

    Friend Function GetText549() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679764), resourceCulture)
    End Function

    Friend Function GetText550() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679748), resourceCulture)
    End Function

    Friend Function GetText551() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679575), resourceCulture)
    End Function

    Friend Function GetText552() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679602), resourceCulture)
    End Function

    Friend Function GetText553() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679590), resourceCulture)
    End Function

    Friend Function GetText554() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679595), resourceCulture)
    End Function

    Friend Function GetText555() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679654), resourceCulture)
    End Function

    Friend Function GetText556() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679956), resourceCulture)
    End Function

    Friend Function GetText557() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679962), resourceCulture)
    End Function

    Friend Function GetText558() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679987), resourceCulture)
    End Function

    Friend Function GetText559() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679977), resourceCulture)
    End Function

    Friend Function GetText560() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680027), resourceCulture)
    End Function

    Friend Function GetText561() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680048), resourceCulture)
    End Function

    Friend Function GetText562() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118680042), resourceCulture)
    End Function

    Friend Function GetText563() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679820), resourceCulture)
    End Function

    Friend Function GetText564() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679856), resourceCulture)
    End Function

    Friend Function GetText565() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118679923), resourceCulture)
    End Function

    Friend Function GetText566() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683282), resourceCulture)
    End Function

    Friend Function GetText567() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683265), resourceCulture)
    End Function

    Friend Function GetText568() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683321), resourceCulture)
    End Function

    Friend Function GetText569() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683308), resourceCulture)
    End Function

    Friend Function GetText570() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683354), resourceCulture)
    End Function

    Friend Function GetText571() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683388), resourceCulture)
    End Function

    Friend Function GetText572() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683147), resourceCulture)
    End Function

    Friend Function GetText573() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683208), resourceCulture)
    End Function

    Friend Function GetText574() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683527), resourceCulture)
    End Function

    Friend Function GetText575() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118724283), resourceCulture)
    End Function

    Friend Function GetText576() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683588), resourceCulture)
    End Function

    Friend Function GetText577() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683636), resourceCulture)
    End Function

    Friend Function GetText578() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683623), resourceCulture)
    End Function

    Friend Function GetText579() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683413), resourceCulture)
    End Function

    Friend Function GetText580() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683395), resourceCulture)
    End Function

    Friend Function GetText581() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683454), resourceCulture)
    End Function

    Friend Function GetText582() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683476), resourceCulture)
    End Function

    Friend Function GetText583() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683510), resourceCulture)
    End Function

    Friend Function GetText584() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683501), resourceCulture)
    End Function

    Friend Function GetText585() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118682777), resourceCulture)
    End Function

    Friend Function GetText586() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118682815), resourceCulture)
    End Function

    Friend Function GetText587() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118682792), resourceCulture)
    End Function

    Friend Function GetText588() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118682863), resourceCulture)
    End Function

    Friend Function GetText589() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118682637), resourceCulture)
    End Function

    Friend Function GetText590() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118682708), resourceCulture)
    End Function

    Friend Function GetText591() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118724311), resourceCulture)
    End Function

    Friend Function GetText592() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118682702), resourceCulture)
    End Function

    Friend Function GetText593() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118682738), resourceCulture)
    End Function

    Friend Function GetText594() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683038), resourceCulture)
    End Function

    Friend Function GetText595() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683060), resourceCulture)
    End Function

    Friend Function GetText596() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683043), resourceCulture)
    End Function

    Friend Function GetText597() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683089), resourceCulture)
    End Function

    Friend Function GetText598() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683076), resourceCulture)
    End Function

    Friend Function GetText599() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683126), resourceCulture)
    End Function

    Friend Function GetText600() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118722375), resourceCulture)
    End Function

    Friend Function GetText601() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683117), resourceCulture)
    End Function

    Friend Function GetText602() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118682899), resourceCulture)
    End Function

    Friend Function GetText603() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118682884), resourceCulture)
    End Function

    Friend Function GetText604() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118682942), resourceCulture)
    End Function

    Friend Function GetText605() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118682971), resourceCulture)
    End Function

    Friend Function GetText606() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683005), resourceCulture)
    End Function

    Friend Function GetText607() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118682270), resourceCulture)
    End Function

    Friend Function GetText608() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118682291), resourceCulture)
    End Function

    Friend Function GetText609() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118682284), resourceCulture)
    End Function

    Friend Function GetText610() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118682330), resourceCulture)
    End Function

    Friend Function GetText611() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118682356), resourceCulture)
    End Function

    Friend Function GetText612() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118682128), resourceCulture)
    End Function

    Friend Function GetText613() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118682167), resourceCulture)
    End Function

    Friend Function GetText614() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118682158), resourceCulture)
    End Function

    Friend Function GetText615() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118743080), resourceCulture)
    End Function

    Friend Function GetText616() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118682188), resourceCulture)
    End Function

    Friend Function GetText617() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118682212), resourceCulture)
    End Function

    Friend Function GetText618() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118682526), resourceCulture)
    End Function

    Friend Function GetText619() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118682533), resourceCulture)
    End Function

    Friend Function GetText620() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118682562), resourceCulture)
    End Function

    Friend Function GetText621() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118682389), resourceCulture)
    End Function

    Friend Function GetText622() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118682424), resourceCulture)
    End Function

    Friend Function GetText623() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118682457), resourceCulture)
    End Function

    Friend Function GetText624() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118682484), resourceCulture)
    End Function

    Friend Function GetText625() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118682464), resourceCulture)
    End Function

    Friend Function GetText626() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681749), resourceCulture)
    End Function

    Friend Function GetText627() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681753), resourceCulture)
    End Function

    Friend Function GetText628() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681782), resourceCulture)
    End Function

    Friend Function GetText629() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681768), resourceCulture)
    End Function

    Friend Function GetText630() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681819), resourceCulture)
    End Function

    Friend Function GetText631() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681807), resourceCulture)
    End Function

    Friend Function GetText632() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681846), resourceCulture)
    End Function

    Friend Function GetText633() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681833), resourceCulture)
    End Function

    Friend Function GetText634() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681610), resourceCulture)
    End Function

    Friend Function GetText635() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681659), resourceCulture)
    End Function

    Friend Function GetText636() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681693), resourceCulture)
    End Function

    Friend Function GetText637() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681664), resourceCulture)
    End Function

    Friend Function GetText638() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681721), resourceCulture)
    End Function

    Friend Function GetText639() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681997), resourceCulture)
    End Function

    Friend Function GetText640() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118682032), resourceCulture)
    End Function

    Friend Function GetText641() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118743509), resourceCulture)
    End Function

    Friend Function GetText642() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118682064), resourceCulture)
    End Function

    Friend Function GetText643() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118682101), resourceCulture)
    End Function

    Friend Function GetText644() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118737350), resourceCulture)
    End Function

    Friend Function GetText645() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118682106), resourceCulture)
    End Function

    Friend Function GetText646() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681880), resourceCulture)
    End Function

    Friend Function GetText647() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681908), resourceCulture)
    End Function

    Friend Function GetText648() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681903), resourceCulture)
    End Function

    Friend Function GetText649() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681948), resourceCulture)
    End Function

    Friend Function GetText650() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681972), resourceCulture)
    End Function

    Friend Function GetText651() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118681954), resourceCulture)
    End Function

    Friend Function GetText652() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685317), resourceCulture)
    End Function

    Friend Function GetText653() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685374), resourceCulture)
    End Function

    Friend Function GetText654() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685399), resourceCulture)
    End Function

    Friend Function GetText655() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685385), resourceCulture)
    End Function

    Friend Function GetText656() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685417), resourceCulture)
    End Function

    Friend Function GetText657() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685192), resourceCulture)
    End Function

    Friend Function GetText658() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118724331), resourceCulture)
    End Function

    Friend Function GetText659() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685222), resourceCulture)
    End Function

    Friend Function GetText660() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685250), resourceCulture)
    End Function

    Friend Function GetText661() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685304), resourceCulture)
    End Function

    Friend Function GetText662() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685588), resourceCulture)
    End Function

    Friend Function GetText663() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685580), resourceCulture)
    End Function

    Friend Function GetText664() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685651), resourceCulture)
    End Function

    Friend Function GetText665() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685646), resourceCulture)
    End Function

    Friend Function GetText666() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118724321), resourceCulture)
    End Function

    Friend Function GetText667() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685669), resourceCulture)
    End Function

    Friend Function GetText668() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685460), resourceCulture)
    End Function

    Friend Function GetText669() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685442), resourceCulture)
    End Function

    Friend Function GetText670() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685497), resourceCulture)
    End Function

    Friend Function GetText671() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685526), resourceCulture)
    End Function

    Friend Function GetText672() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685519), resourceCulture)
    End Function

    Friend Function GetText673() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685541), resourceCulture)
    End Function

    Friend Function GetText674() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684816), resourceCulture)
    End Function

    Friend Function GetText675() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684809), resourceCulture)
    End Function

    Friend Function GetText676() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684838), resourceCulture)
    End Function

    Friend Function GetText677() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684884), resourceCulture)
    End Function

    Friend Function GetText678() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684870), resourceCulture)
    End Function

    Friend Function GetText679() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118738549), resourceCulture)
    End Function

    Friend Function GetText680() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684918), resourceCulture)
    End Function

    Friend Function GetText681() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684923), resourceCulture)
    End Function

    Friend Function GetText682() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684687), resourceCulture)
    End Function

    Friend Function GetText683() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684737), resourceCulture)
    End Function

    Friend Function GetText684() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685082), resourceCulture)
    End Function

    Friend Function GetText685() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685064), resourceCulture)
    End Function

    Friend Function GetText686() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685119), resourceCulture)
    End Function

    Friend Function GetText687() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685091), resourceCulture)
    End Function

    Friend Function GetText688() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685148), resourceCulture)
    End Function

    Friend Function GetText689() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685122), resourceCulture)
    End Function

    Friend Function GetText690() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118737496), resourceCulture)
    End Function

    Friend Function GetText691() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685154), resourceCulture)
    End Function

    Friend Function GetText692() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684952), resourceCulture)
    End Function

    Friend Function GetText693() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684976), resourceCulture)
    End Function

    Friend Function GetText694() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684968), resourceCulture)
    End Function

    Friend Function GetText695() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684993), resourceCulture)
    End Function

    Friend Function GetText696() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685042), resourceCulture)
    End Function

    Friend Function GetText697() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685030), resourceCulture)
    End Function

    Friend Function GetText698() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118685034), resourceCulture)
    End Function

    Friend Function GetText699() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684292), resourceCulture)
    End Function

    Friend Function GetText700() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684297), resourceCulture)
    End Function

    Friend Function GetText701() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684346), resourceCulture)
    End Function

    Friend Function GetText702() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684372), resourceCulture)
    End Function

    Friend Function GetText703() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684409), resourceCulture)
    End Function

    Friend Function GetText704() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684177), resourceCulture)
    End Function

    Friend Function GetText705() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684161), resourceCulture)
    End Function

    Friend Function GetText706() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684208), resourceCulture)
    End Function

    Friend Function GetText707() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684245), resourceCulture)
    End Function

    Friend Function GetText708() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684227), resourceCulture)
    End Function

    Friend Function GetText709() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684261), resourceCulture)
    End Function

    Friend Function GetText710() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684574), resourceCulture)
    End Function

    Friend Function GetText711() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684594), resourceCulture)
    End Function

    Friend Function GetText712() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684639), resourceCulture)
    End Function

    Friend Function GetText713() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684619), resourceCulture)
    End Function

    Friend Function GetText714() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684664), resourceCulture)
    End Function

    Friend Function GetText715() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684432), resourceCulture)
    End Function

    Friend Function GetText716() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118740023), resourceCulture)
    End Function

    Friend Function GetText717() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684420), resourceCulture)
    End Function

    Friend Function GetText718() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684424), resourceCulture)
    End Function

    Friend Function GetText719() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684463), resourceCulture)
    End Function

    Friend Function GetText720() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684537), resourceCulture)
    End Function

    Friend Function GetText721() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683786), resourceCulture)
    End Function

    Friend Function GetText722() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683835), resourceCulture)
    End Function

    Friend Function GetText723() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683857), resourceCulture)
    End Function

    Friend Function GetText724() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683851), resourceCulture)
    End Function

    Friend Function GetText725() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683883), resourceCulture)
    End Function

    Friend Function GetText726() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683659), resourceCulture)
    End Function

    Friend Function GetText727() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683692), resourceCulture)
    End Function

    Friend Function GetText728() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683712), resourceCulture)
    End Function

    Friend Function GetText729() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683752), resourceCulture)
    End Function

    Friend Function GetText730() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684032), resourceCulture)
    End Function

    Friend Function GetText731() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684077), resourceCulture)
    End Function

    Friend Function GetText732() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118684108), resourceCulture)
    End Function

    Friend Function GetText733() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683921), resourceCulture)
    End Function

    Friend Function GetText734() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683958), resourceCulture)
    End Function

    Friend Function GetText735() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118683978), resourceCulture)
    End Function

    Friend Function GetText736() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118670980), resourceCulture)
    End Function

    Friend Function GetText737() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118671023), resourceCulture)
    End Function

    Friend Function GetText738() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118671052), resourceCulture)
    End Function

    Friend Function GetText739() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118671099), resourceCulture)
    End Function

    Friend Function GetText740() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118670903), resourceCulture)
    End Function

    Friend Function GetText741() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118670931), resourceCulture)
    End Function

    Friend Function GetText742() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118670920), resourceCulture)
    End Function

    Friend Function GetText743() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118670958), resourceCulture)
    End Function

    Friend Function GetText744() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118671241), resourceCulture)
    End Function

    Friend Function GetText745() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118671277), resourceCulture)
    End Function

    Friend Function GetText746() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118671301), resourceCulture)
    End Function

    Friend Function GetText747() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118671334), resourceCulture)
    End Function

    Friend Function GetText748() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118671108), resourceCulture)
    End Function

    Friend Function GetText749() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118671115), resourceCulture)
    End Function

    Friend Function GetText750() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118671146), resourceCulture)
    End Function

    Friend Function GetText751() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118671221), resourceCulture)
    End Function

    Friend Function GetText752() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118670478), resourceCulture)
    End Function

    Friend Function GetText753() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118670530), resourceCulture)
    End Function

    Friend Function GetText754() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118670365), resourceCulture)
    End Function

    Friend Function GetText755() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118670384), resourceCulture)
    End Function

    Friend Function GetText756() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118670431), resourceCulture)
    End Function

    Friend Function GetText757() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118670743), resourceCulture)
    End Function

    Friend Function GetText758() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118670772), resourceCulture)
    End Function

    Friend Function GetText759() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118670815), resourceCulture)
    End Function

    Friend Function GetText760() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118670613), resourceCulture)
    End Function

    Friend Function GetText761() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118670602), resourceCulture)
    End Function

    Friend Function GetText762() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118670632), resourceCulture)
    End Function

    Friend Function GetText763() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118670688), resourceCulture)
    End Function

    Friend Function GetText764() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118669989), resourceCulture)
    End Function

    Friend Function GetText765() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118670031), resourceCulture)
    End Function

    Friend Function GetText766() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118670049), resourceCulture)
    End Function

    Friend Function GetText767() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118669878), resourceCulture)
    End Function

    Friend Function GetText768() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118669912), resourceCulture)
    End Function

    Friend Function GetText769() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118670224), resourceCulture)
    End Function

    Friend Function GetText770() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118670248), resourceCulture)
    End Function

    Friend Function GetText771() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118670328), resourceCulture)
    End Function

    Friend Function GetText772() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118670081), resourceCulture)
    End Function

    Friend Function GetText773() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118670114), resourceCulture)
    End Function

    Friend Function GetText774() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118670189), resourceCulture)
    End Function

    Friend Function GetText775() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118669464), resourceCulture)
    End Function

    Friend Function GetText776() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118669451), resourceCulture)
    End Function

    Friend Function GetText777() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118669477), resourceCulture)
    End Function

    Friend Function GetText778() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118669528), resourceCulture)
    End Function

    Friend Function GetText779() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118669551), resourceCulture)
    End Function

    Friend Function GetText780() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118669373), resourceCulture)
    End Function

    Friend Function GetText781() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118669378), resourceCulture)
    End Function

    Friend Function GetText782() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118669419), resourceCulture)
    End Function

    Friend Function GetText783() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118669737), resourceCulture)
    End Function

    Friend Function GetText784() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118669768), resourceCulture)
    End Function

    Friend Function GetText785() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118713949), resourceCulture)
    End Function

    Friend Function GetText786() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118669795), resourceCulture)
    End Function

    Friend Function GetText787() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118669594), resourceCulture)
    End Function

    Friend Function GetText788() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118669616), resourceCulture)
    End Function

    Friend Function GetText789() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118669600), resourceCulture)
    End Function

    Friend Function GetText790() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118669637), resourceCulture)
    End Function

    Friend Function GetText791() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118669692), resourceCulture)
    End Function

    Friend Function GetText792() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118673042), resourceCulture)
    End Function

    Friend Function GetText793() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118673032), resourceCulture)
    End Function

    Friend Function GetText794() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118673057), resourceCulture)
    End Function

    Friend Function GetText795() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118673138), resourceCulture)
    End Function

    Friend Function GetText796() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118673133), resourceCulture)
    End Function

    Friend Function GetText797() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672923), resourceCulture)
    End Function

    Friend Function GetText798() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672911), resourceCulture)
    End Function

    Friend Function GetText799() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672955), resourceCulture)
    End Function

    Friend Function GetText800() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672987), resourceCulture)
    End Function

    Friend Function GetText801() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118673015), resourceCulture)
    End Function

    Friend Function GetText802() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672996), resourceCulture)
    End Function

    Friend Function GetText803() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118673296), resourceCulture)
    End Function

    Friend Function GetText804() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118673294), resourceCulture)
    End Function

    Friend Function GetText805() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118673343), resourceCulture)
    End Function

    Friend Function GetText806() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118673320), resourceCulture)
    End Function

    Friend Function GetText807() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118673404), resourceCulture)
    End Function

    Friend Function GetText808() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118673385), resourceCulture)
    End Function

    Friend Function GetText809() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118673157), resourceCulture)
    End Function

    Friend Function GetText810() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118673215), resourceCulture)
    End Function

    Friend Function GetText811() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118673265), resourceCulture)
    End Function

    Friend Function GetText812() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672532), resourceCulture)
    End Function

    Friend Function GetText813() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672552), resourceCulture)
    End Function

    Friend Function GetText814() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672581), resourceCulture)
    End Function

    Friend Function GetText815() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672636), resourceCulture)
    End Function

    Friend Function GetText816() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672621), resourceCulture)
    End Function

    Friend Function GetText817() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118742536), resourceCulture)
    End Function

    Friend Function GetText818() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672412), resourceCulture)
    End Function

    Friend Function GetText819() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118745114), resourceCulture)
    End Function

    Friend Function GetText820() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118745148), resourceCulture)
    End Function

    Friend Function GetText821() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672399), resourceCulture)
    End Function

    Friend Function GetText822() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672443), resourceCulture)
    End Function

    Friend Function GetText823() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672427), resourceCulture)
    End Function

    Friend Function GetText824() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672500), resourceCulture)
    End Function

    Friend Function GetText825() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672495), resourceCulture)
    End Function

    Friend Function GetText826() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672794), resourceCulture)
    End Function

    Friend Function GetText827() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672821), resourceCulture)
    End Function

    Friend Function GetText828() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672803), resourceCulture)
    End Function

    Friend Function GetText829() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672835), resourceCulture)
    End Function

    Friend Function GetText830() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672894), resourceCulture)
    End Function

    Friend Function GetText831() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672644), resourceCulture)
    End Function

    Friend Function GetText832() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672699), resourceCulture)
    End Function

    Friend Function GetText833() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672764), resourceCulture)
    End Function

    Friend Function GetText834() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672049), resourceCulture)
    End Function

    Friend Function GetText835() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672039), resourceCulture)
    End Function

    Friend Function GetText836() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672081), resourceCulture)
    End Function

    Friend Function GetText837() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118706946), resourceCulture)
    End Function

    Friend Function GetText838() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672068), resourceCulture)
    End Function

    Friend Function GetText839() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672116), resourceCulture)
    End Function

    Friend Function GetText840() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672098), resourceCulture)
    End Function

    Friend Function GetText841() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118671899), resourceCulture)
    End Function

    Friend Function GetText842() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118671931), resourceCulture)
    End Function

    Friend Function GetText843() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118671965), resourceCulture)
    End Function

    Friend Function GetText844() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118671946), resourceCulture)
    End Function

    Friend Function GetText845() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118671970), resourceCulture)
    End Function

    Friend Function GetText846() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672315), resourceCulture)
    End Function

    Friend Function GetText847() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672297), resourceCulture)
    End Function

    Friend Function GetText848() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672326), resourceCulture)
    End Function

    Friend Function GetText849() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672359), resourceCulture)
    End Function

    Friend Function GetText850() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672153), resourceCulture)
    End Function

    Friend Function GetText851() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672183), resourceCulture)
    End Function

    Friend Function GetText852() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672222), resourceCulture)
    End Function

    Friend Function GetText853() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118672252), resourceCulture)
    End Function

    Friend Function GetText854() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118740749), resourceCulture)
    End Function

    Friend Function GetText855() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118671505), resourceCulture)
    End Function

    Friend Function GetText856() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118671541), resourceCulture)
    End Function

    Friend Function GetText857() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118671534), resourceCulture)
    End Function

    Friend Function GetText858() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118671584), resourceCulture)
    End Function

    Friend Function GetText859() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118671415), resourceCulture)
    End Function

    Friend Function GetText860() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118671418), resourceCulture)
    End Function

    Friend Function GetText861() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118671440), resourceCulture)
    End Function

    Friend Function GetText862() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118671473), resourceCulture)
    End Function

    Friend Function GetText863() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118671796), resourceCulture)
    End Function

    Friend Function GetText864() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118671817), resourceCulture)
    End Function

    Friend Function GetText865() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118671849), resourceCulture)
    End Function

    Friend Function GetText866() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118671646), resourceCulture)
    End Function

    Friend Function GetText867() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118671625), resourceCulture)
    End Function

    Friend Function GetText868() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118671679), resourceCulture)
    End Function

    Friend Function GetText869() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118671740), resourceCulture)
    End Function

    Friend Function GetText870() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118675102), resourceCulture)
    End Function

    Friend Function GetText871() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118675080), resourceCulture)
    End Function

    Friend Function GetText872() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118675111), resourceCulture)
    End Function

    Friend Function GetText873() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118675136), resourceCulture)
    End Function

    Friend Function GetText874() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118675191), resourceCulture)
    End Function

    Friend Function GetText875() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674949), resourceCulture)
    End Function

    Friend Function GetText876() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118675005), resourceCulture)
    End Function

    Friend Function GetText877() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118675029), resourceCulture)
    End Function

    Friend Function GetText878() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118675010), resourceCulture)
    End Function

    Friend Function GetText879() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118675041), resourceCulture)
    End Function

    Friend Function GetText880() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118675376), resourceCulture)
    End Function

    Friend Function GetText881() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118675399), resourceCulture)
    End Function

    Friend Function GetText882() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118675454), resourceCulture)
    End Function

    Friend Function GetText883() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118720875), resourceCulture)
    End Function

    Friend Function GetText884() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118675436), resourceCulture)
    End Function

    Friend Function GetText885() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118675216), resourceCulture)
    End Function

    Friend Function GetText886() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118675239), resourceCulture)
    End Function

    Friend Function GetText887() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118675285), resourceCulture)
    End Function

    Friend Function GetText888() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118675269), resourceCulture)
    End Function

    Friend Function GetText889() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118675316), resourceCulture)
    End Function

    Friend Function GetText890() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118675296), resourceCulture)
    End Function

    Friend Function GetText891() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674590), resourceCulture)
    End Function

    Friend Function GetText892() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674597), resourceCulture)
    End Function

    Friend Function GetText893() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674638), resourceCulture)
    End Function

    Friend Function GetText894() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674452), resourceCulture)
    End Function

    Friend Function GetText895() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674445), resourceCulture)
    End Function

    Friend Function GetText896() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674466), resourceCulture)
    End Function

    Friend Function GetText897() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674523), resourceCulture)
    End Function

    Friend Function GetText898() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674557), resourceCulture)
    End Function

    Friend Function GetText899() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674528), resourceCulture)
    End Function

    Friend Function GetText900() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674823), resourceCulture)
    End Function

    Friend Function GetText901() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674873), resourceCulture)
    End Function

    Friend Function GetText902() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674904), resourceCulture)
    End Function

    Friend Function GetText903() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674920), resourceCulture)
    End Function

    Friend Function GetText904() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674745), resourceCulture)
    End Function

    Friend Function GetText905() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674734), resourceCulture)
    End Function

    Friend Function GetText906() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118737431), resourceCulture)
    End Function

    Friend Function GetText907() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674781), resourceCulture)
    End Function

    Friend Function GetText908() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674767), resourceCulture)
    End Function

    Friend Function GetText909() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674810), resourceCulture)
    End Function

    Friend Function GetText910() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674064), resourceCulture)
    End Function

    Friend Function GetText911() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674058), resourceCulture)
    End Function

    Friend Function GetText912() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674089), resourceCulture)
    End Function

    Friend Function GetText913() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674114), resourceCulture)
    End Function

    Friend Function GetText914() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674169), resourceCulture)
    End Function

    Friend Function GetText915() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674153), resourceCulture)
    End Function

    Friend Function GetText916() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118673925), resourceCulture)
    End Function

    Friend Function GetText917() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118673968), resourceCulture)
    End Function

    Friend Function GetText918() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118673966), resourceCulture)
    End Function

    Friend Function GetText919() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674009), resourceCulture)
    End Function

    Friend Function GetText920() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674045), resourceCulture)
    End Function

    Friend Function GetText921() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674313), resourceCulture)
    End Function

    Friend Function GetText922() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674343), resourceCulture)
    End Function

    Friend Function GetText923() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674393), resourceCulture)
    End Function

    Friend Function GetText924() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674380), resourceCulture)
    End Function

    Friend Function GetText925() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118728830), resourceCulture)
    End Function

    Friend Function GetText926() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674418), resourceCulture)
    End Function

    Friend Function GetText927() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674411), resourceCulture)
    End Function

    Friend Function GetText928() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674231), resourceCulture)
    End Function

    Friend Function GetText929() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674214), resourceCulture)
    End Function

    Friend Function GetText930() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674262), resourceCulture)
    End Function

    Friend Function GetText931() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674241), resourceCulture)
    End Function

    Friend Function GetText932() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118674296), resourceCulture)
    End Function

    Friend Function GetText933() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118673561), resourceCulture)
    End Function

    Friend Function GetText934() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118673594), resourceCulture)
    End Function

    Friend Function GetText935() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118673613), resourceCulture)
    End Function

    Friend Function GetText936() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118673632), resourceCulture)
    End Function

    Friend Function GetText937() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118673469), resourceCulture)
    End Function

    Friend Function GetText938() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118673494), resourceCulture)
    End Function

    Friend Function GetText939() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118673534), resourceCulture)
    End Function

    Friend Function GetText940() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118673808), resourceCulture)
    End Function

    Friend Function GetText941() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118673801), resourceCulture)
    End Function

    Friend Function GetText942() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118673859), resourceCulture)
    End Function

    Friend Function GetText943() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118673890), resourceCulture)
    End Function

    Friend Function GetText944() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118673666), resourceCulture)
    End Function

    Friend Function GetText945() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118673711), resourceCulture)
    End Function

    Friend Function GetText946() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118673755), resourceCulture)
    End Function

    Friend Function GetText947() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118673782), resourceCulture)
    End Function

    Friend Function GetText948() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118677151), resourceCulture)
    End Function

    Friend Function GetText949() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118677181), resourceCulture)
    End Function

    Friend Function GetText950() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118677198), resourceCulture)
    End Function

    Friend Function GetText951() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118677010), resourceCulture)
    End Function

    Friend Function GetText952() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118677078), resourceCulture)
    End Function

    Friend Function GetText953() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118677094), resourceCulture)
    End Function

    Friend Function GetText954() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118677383), resourceCulture)
    End Function

    Friend Function GetText955() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118677459), resourceCulture)
    End Function

    Friend Function GetText956() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118677489), resourceCulture)
    End Function

    Friend Function GetText957() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118677481), resourceCulture)
    End Function

    Friend Function GetText958() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118677311), resourceCulture)
    End Function

    Friend Function GetText959() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118677313), resourceCulture)
    End Function

    Friend Function GetText960() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118676608), resourceCulture)
    End Function

    Friend Function GetText961() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118676646), resourceCulture)
    End Function

    Friend Function GetText962() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118676723), resourceCulture)
    End Function

    Friend Function GetText963() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118676491), resourceCulture)
    End Function

    Friend Function GetText964() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118676573), resourceCulture)
    End Function

    Friend Function GetText965() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118676576), resourceCulture)
    End Function

    Friend Function GetText966() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118676901), resourceCulture)
    End Function

    Friend Function GetText967() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118676942), resourceCulture)
    End Function

    Friend Function GetText968() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118676978), resourceCulture)
    End Function

    Friend Function GetText969() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118724351), resourceCulture)
    End Function

    Friend Function GetText970() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118676975), resourceCulture)
    End Function

    Friend Function GetText971() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118727337), resourceCulture)
    End Function

    Friend Function GetText972() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118676760), resourceCulture)
    End Function

    Friend Function GetText973() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118676787), resourceCulture)
    End Function

    Friend Function GetText974() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118676823), resourceCulture)
    End Function

    Friend Function GetText975() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118676800), resourceCulture)
    End Function

    Friend Function GetText976() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118676858), resourceCulture)
    End Function

    Friend Function GetText977() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118676127), resourceCulture)
    End Function

    Friend Function GetText978() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118676159), resourceCulture)
    End Function

    Friend Function GetText979() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118676186), resourceCulture)
    End Function

    Friend Function GetText980() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118676212), resourceCulture)
    End Function

    Friend Function GetText981() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118676206), resourceCulture)
    End Function

    Friend Function GetText982() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118675992), resourceCulture)
    End Function

    Friend Function GetText983() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118676021), resourceCulture)
    End Function

    Friend Function GetText984() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118676015), resourceCulture)
    End Function

    Friend Function GetText985() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118676032), resourceCulture)
    End Function

    Friend Function GetText986() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118676378), resourceCulture)
    End Function

    Friend Function GetText987() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118676409), resourceCulture)
    End Function

    Friend Function GetText988() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118676434), resourceCulture)
    End Function

    Friend Function GetText989() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118676244), resourceCulture)
    End Function

    Friend Function GetText990() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118676270), resourceCulture)
    End Function

    Friend Function GetText991() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118676348), resourceCulture)
    End Function

    Friend Function GetText992() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118675637), resourceCulture)
    End Function

    Friend Function GetText993() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118675663), resourceCulture)
    End Function

    Friend Function GetText994() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118675475), resourceCulture)
    End Function

    Friend Function GetText995() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118675495), resourceCulture)
    End Function

    Friend Function GetText996() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118675531), resourceCulture)
    End Function

    Friend Function GetText997() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118742027), resourceCulture)
    End Function

    Friend Function GetText998() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118675871), resourceCulture)
    End Function

    Friend Function GetText999() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118675894), resourceCulture)
    End Function

    Friend Function GetText1000() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118675915), resourceCulture)
    End Function

    Friend Function GetText1001() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118675725), resourceCulture)
    End Function

    Friend Function GetText1002() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118675773), resourceCulture)
    End Function

    Friend Function GetText1003() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118675797), resourceCulture)
    End Function

    Friend Function GetText1004() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118675790), resourceCulture)
    End Function

    Friend Function GetText1005() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118675809), resourceCulture)
    End Function

    Friend Function GetText1006() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118662809), resourceCulture)
    End Function

    Friend Function GetText1007() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118662834), resourceCulture)
    End Function

    Friend Function GetText1008() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118662823), resourceCulture)
    End Function

    Friend Function GetText1009() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118662853), resourceCulture)
    End Function

    Friend Function GetText1010() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118662902), resourceCulture)
    End Function

    Friend Function GetText1011() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118662881), resourceCulture)
    End Function

    Friend Function GetText1012() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118662674), resourceCulture)
    End Function

    Friend Function GetText1013() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118662663), resourceCulture)
    End Function

    Friend Function GetText1014() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118662708), resourceCulture)
    End Function

    Friend Function GetText1015() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118662702), resourceCulture)
    End Function

    Friend Function GetText1016() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118662750), resourceCulture)
    End Function

    Friend Function GetText1017() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118662753), resourceCulture)
    End Function

    Friend Function GetText1018() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118663060), resourceCulture)
    End Function

    Friend Function GetText1019() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118663094), resourceCulture)
    End Function

    Friend Function GetText1020() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118663116), resourceCulture)
    End Function

    Friend Function GetText1021() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118662915), resourceCulture)
    End Function

    Friend Function GetText1022() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118662980), resourceCulture)
    End Function

    Friend Function GetText1023() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118662295), resourceCulture)
    End Function

    Friend Function GetText1024() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118662315), resourceCulture)
    End Function

    Friend Function GetText1025() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118662387), resourceCulture)
    End Function

    Friend Function GetText1026() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118662196), resourceCulture)
    End Function

    Friend Function GetText1027() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118662225), resourceCulture)
    End Function

    Friend Function GetText1028() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118662242), resourceCulture)
    End Function

    Friend Function GetText1029() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118662560), resourceCulture)
    End Function

    Friend Function GetText1030() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118662630), resourceCulture)
    End Function

    Friend Function GetText1031() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118662437), resourceCulture)
    End Function

    Friend Function GetText1032() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118662527), resourceCulture)
    End Function

    Friend Function GetText1033() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118661821), resourceCulture)
    End Function

    Friend Function GetText1034() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118661832), resourceCulture)
    End Function

    Friend Function GetText1035() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118661644), resourceCulture)
    End Function

    Friend Function GetText1036() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118661702), resourceCulture)
    End Function

    Friend Function GetText1037() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118662020), resourceCulture)
    End Function

    Friend Function GetText1038() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118662063), resourceCulture)
    End Function

    Friend Function GetText1039() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118662134), resourceCulture)
    End Function

    Friend Function GetText1040() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118661913), resourceCulture)
    End Function

    Friend Function GetText1041() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118661932), resourceCulture)
    End Function

    Friend Function GetText1042() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118662001), resourceCulture)
    End Function

    Friend Function GetText1043() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118661248), resourceCulture)
    End Function

    Friend Function GetText1044() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118661342), resourceCulture)
    End Function

    Friend Function GetText1045() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118661139), resourceCulture)
    End Function

    Friend Function GetText1046() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118661204), resourceCulture)
    End Function

    Friend Function GetText1047() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118661226), resourceCulture)
    End Function

    Friend Function GetText1048() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118661552), resourceCulture)
    End Function

    Friend Function GetText1049() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118661587), resourceCulture)
    End Function

    Friend Function GetText1050() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118661630), resourceCulture)
    End Function

    Friend Function GetText1051() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118661407), resourceCulture)
    End Function

    Friend Function GetText1052() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118661433), resourceCulture)
    End Function

    Friend Function GetText1053() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118661447), resourceCulture)
    End Function

    Friend Function GetText1054() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118661450), resourceCulture)
    End Function

    Friend Function GetText1055() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664848), resourceCulture)
    End Function

    Friend Function GetText1056() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664838), resourceCulture)
    End Function

    Friend Function GetText1057() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664881), resourceCulture)
    End Function

    Friend Function GetText1058() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664868), resourceCulture)
    End Function

    Friend Function GetText1059() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664905), resourceCulture)
    End Function

    Friend Function GetText1060() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664953), resourceCulture)
    End Function

    Friend Function GetText1061() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664723), resourceCulture)
    End Function

    Friend Function GetText1062() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664717), resourceCulture)
    End Function

    Friend Function GetText1063() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664765), resourceCulture)
    End Function

    Friend Function GetText1064() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118745818), resourceCulture)
    End Function

    Friend Function GetText1065() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664786), resourceCulture)
    End Function

    Friend Function GetText1066() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664774), resourceCulture)
    End Function

    Friend Function GetText1067() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664809), resourceCulture)
    End Function

    Friend Function GetText1068() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118665119), resourceCulture)
    End Function

    Friend Function GetText1069() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118665122), resourceCulture)
    End Function

    Friend Function GetText1070() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118665191), resourceCulture)
    End Function

    Friend Function GetText1071() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664977), resourceCulture)
    End Function

    Friend Function GetText1072() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118665019), resourceCulture)
    End Function

    Friend Function GetText1073() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118665041), resourceCulture)
    End Function

    Friend Function GetText1074() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118665076), resourceCulture)
    End Function

    Friend Function GetText1075() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118724248), resourceCulture)
    End Function

    Friend Function GetText1076() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118665067), resourceCulture)
    End Function

    Friend Function GetText1077() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664344), resourceCulture)
    End Function

    Friend Function GetText1078() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664372), resourceCulture)
    End Function

    Friend Function GetText1079() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664405), resourceCulture)
    End Function

    Friend Function GetText1080() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664410), resourceCulture)
    End Function

    Friend Function GetText1081() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664437), resourceCulture)
    End Function

    Friend Function GetText1082() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664427), resourceCulture)
    End Function

    Friend Function GetText1083() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664195), resourceCulture)
    End Function

    Friend Function GetText1084() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664253), resourceCulture)
    End Function

    Friend Function GetText1085() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664278), resourceCulture)
    End Function

    Friend Function GetText1086() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664593), resourceCulture)
    End Function

    Friend Function GetText1087() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664612), resourceCulture)
    End Function

    Friend Function GetText1088() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664650), resourceCulture)
    End Function

    Friend Function GetText1089() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664470), resourceCulture)
    End Function

    Friend Function GetText1090() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664497), resourceCulture)
    End Function

    Friend Function GetText1091() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664535), resourceCulture)
    End Function

    Friend Function GetText1092() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664520), resourceCulture)
    End Function

    Friend Function GetText1093() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118663822), resourceCulture)
    End Function

    Friend Function GetText1094() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118663876), resourceCulture)
    End Function

    Friend Function GetText1095() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118663701), resourceCulture)
    End Function

    Friend Function GetText1096() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118663726), resourceCulture)
    End Function

    Friend Function GetText1097() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118663797), resourceCulture)
    End Function

    Friend Function GetText1098() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664088), resourceCulture)
    End Function

    Friend Function GetText1099() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664126), resourceCulture)
    End Function

    Friend Function GetText1100() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664157), resourceCulture)
    End Function

    Friend Function GetText1101() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664183), resourceCulture)
    End Function

    Friend Function GetText1102() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664166), resourceCulture)
    End Function

    Friend Function GetText1103() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118663957), resourceCulture)
    End Function

    Friend Function GetText1104() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118663963), resourceCulture)
    End Function

    Friend Function GetText1105() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118663944), resourceCulture)
    End Function

    Friend Function GetText1106() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118663980), resourceCulture)
    End Function

    Friend Function GetText1107() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664003), resourceCulture)
    End Function

    Friend Function GetText1108() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118723218), resourceCulture)
    End Function

    Friend Function GetText1109() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118728943), resourceCulture)
    End Function

    Friend Function GetText1110() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118664034), resourceCulture)
    End Function

    Friend Function GetText1111() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118663300), resourceCulture)
    End Function

    Friend Function GetText1112() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118663306), resourceCulture)
    End Function

    Friend Function GetText1113() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118663329), resourceCulture)
    End Function

    Friend Function GetText1114() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118663384), resourceCulture)
    End Function

    Friend Function GetText1115() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118663186), resourceCulture)
    End Function

    Friend Function GetText1116() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118663255), resourceCulture)
    End Function

    Friend Function GetText1117() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118663257), resourceCulture)
    End Function

    Friend Function GetText1118() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118663272), resourceCulture)
    End Function

    Friend Function GetText1119() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118663611), resourceCulture)
    End Function

    Friend Function GetText1120() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118663626), resourceCulture)
    End Function

    Friend Function GetText1121() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118663441), resourceCulture)
    End Function

    Friend Function GetText1122() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118663456), resourceCulture)
    End Function

    Friend Function GetText1123() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118663537), resourceCulture)
    End Function

    Friend Function GetText1124() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118737840), resourceCulture)
    End Function

    Friend Function GetText1125() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118666891), resourceCulture)
    End Function

    Friend Function GetText1126() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118666942), resourceCulture)
    End Function

    Friend Function GetText1127() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118666956), resourceCulture)
    End Function

    Friend Function GetText1128() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118666754), resourceCulture)
    End Function

    Friend Function GetText1129() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118666822), resourceCulture)
    End Function

    Friend Function GetText1130() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118667142), resourceCulture)
    End Function

    Friend Function GetText1131() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118667225), resourceCulture)
    End Function

    Friend Function GetText1132() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118667038), resourceCulture)
    End Function

    Friend Function GetText1133() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118667066), resourceCulture)
    End Function

    Friend Function GetText1134() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118667098), resourceCulture)
    End Function

    Friend Function GetText1135() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118667104), resourceCulture)
    End Function

    Friend Function GetText1136() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118666377), resourceCulture)
    End Function

    Friend Function GetText1137() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118666450), resourceCulture)
    End Function

    Friend Function GetText1138() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118666495), resourceCulture)
    End Function

    Friend Function GetText1139() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118666467), resourceCulture)
    End Function

    Friend Function GetText1140() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118666298), resourceCulture)
    End Function

    Friend Function GetText1141() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118666364), resourceCulture)
    End Function

    Friend Function GetText1142() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118666673), resourceCulture)
    End Function

    Friend Function GetText1143() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118737828), resourceCulture)
    End Function

    Friend Function GetText1144() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118666669), resourceCulture)
    End Function

    Friend Function GetText1145() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118666713), resourceCulture)
    End Function

    Friend Function GetText1146() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118720887), resourceCulture)
    End Function

    Friend Function GetText1147() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118666739), resourceCulture)
    End Function

    Friend Function GetText1148() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118666507), resourceCulture)
    End Function

    Friend Function GetText1149() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118666556), resourceCulture)
    End Function

    Friend Function GetText1150() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118666537), resourceCulture)
    End Function

    Friend Function GetText1151() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118666589), resourceCulture)
    End Function

    Friend Function GetText1152() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118666560), resourceCulture)
    End Function

    Friend Function GetText1153() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118666619), resourceCulture)
    End Function

    Friend Function GetText1154() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118665874), resourceCulture)
    End Function

    Friend Function GetText1155() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118665865), resourceCulture)
    End Function

    Friend Function GetText1156() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118665923), resourceCulture)
    End Function

    Friend Function GetText1157() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118665732), resourceCulture)
    End Function

    Friend Function GetText1158() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118665819), resourceCulture)
    End Function

    Friend Function GetText1159() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118666131), resourceCulture)
    End Function

    Friend Function GetText1160() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118666119), resourceCulture)
    End Function

    Friend Function GetText1161() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118666160), resourceCulture)
    End Function

    Friend Function GetText1162() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118666153), resourceCulture)
    End Function

    Friend Function GetText1163() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118666179), resourceCulture)
    End Function

    Friend Function GetText1164() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118666212), resourceCulture)
    End Function

    Friend Function GetText1165() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118666006), resourceCulture)
    End Function

    Friend Function GetText1166() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118666064), resourceCulture)
    End Function

    Friend Function GetText1167() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118666063), resourceCulture)
    End Function

    Friend Function GetText1168() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118665347), resourceCulture)
    End Function

    Friend Function GetText1169() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118665376), resourceCulture)
    End Function

    Friend Function GetText1170() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118665408), resourceCulture)
    End Function

    Friend Function GetText1171() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118665447), resourceCulture)
    End Function

    Friend Function GetText1172() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118665242), resourceCulture)
    End Function

    Friend Function GetText1173() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118665268), resourceCulture)
    End Function

    Friend Function GetText1174() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118665248), resourceCulture)
    End Function

    Friend Function GetText1175() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118665298), resourceCulture)
    End Function

    Friend Function GetText1176() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118665283), resourceCulture)
    End Function

    Friend Function GetText1177() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118720849), resourceCulture)
    End Function

    Friend Function GetText1178() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118665622), resourceCulture)
    End Function

    Friend Function GetText1179() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118665615), resourceCulture)
    End Function

    Friend Function GetText1180() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118665683), resourceCulture)
    End Function

    Friend Function GetText1181() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118665673), resourceCulture)
    End Function

    Friend Function GetText1182() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118665714), resourceCulture)
    End Function

    Friend Function GetText1183() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118665493), resourceCulture)
    End Function

    Friend Function GetText1184() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118665516), resourceCulture)
    End Function

    Friend Function GetText1185() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118665565), resourceCulture)
    End Function

    Friend Function GetText1186() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118665586), resourceCulture)
    End Function

    Friend Function GetText1187() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118668947), resourceCulture)
    End Function

    Friend Function GetText1188() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118668940), resourceCulture)
    End Function

    Friend Function GetText1189() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118668979), resourceCulture)
    End Function

    Friend Function GetText1190() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118668961), resourceCulture)
    End Function

    Friend Function GetText1191() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118669009), resourceCulture)
    End Function

    Friend Function GetText1192() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118669001), resourceCulture)
    End Function

    Friend Function GetText1193() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118669028), resourceCulture)
    End Function

    Friend Function GetText1194() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118669034), resourceCulture)
    End Function

    Friend Function GetText1195() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118668813), resourceCulture)
    End Function

    Friend Function GetText1196() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118668836), resourceCulture)
    End Function

    Friend Function GetText1197() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118668891), resourceCulture)
    End Function

    Friend Function GetText1198() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118668903), resourceCulture)
    End Function

    Friend Function GetText1199() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118669206), resourceCulture)
    End Function

    Friend Function GetText1200() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118741860), resourceCulture)
    End Function

    Friend Function GetText1201() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118669185), resourceCulture)
    End Function

    Friend Function GetText1202() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118669222), resourceCulture)
    End Function

    Friend Function GetText1203() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118669275), resourceCulture)
    End Function

    Friend Function GetText1204() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118669293), resourceCulture)
    End Function

    Friend Function GetText1205() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118669066), resourceCulture)
    End Function

    Friend Function GetText1206() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118669144), resourceCulture)
    End Function

    Friend Function GetText1207() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118668441), resourceCulture)
    End Function

    Friend Function GetText1208() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118668425), resourceCulture)
    End Function

    Friend Function GetText1209() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118668479), resourceCulture)
    End Function

    Friend Function GetText1210() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118668508), resourceCulture)
    End Function

    Friend Function GetText1211() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118668538), resourceCulture)
    End Function

    Friend Function GetText1212() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118668351), resourceCulture)
    End Function

    Friend Function GetText1213() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118668379), resourceCulture)
    End Function

    Friend Function GetText1214() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118668413), resourceCulture)
    End Function

    Friend Function GetText1215() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118668702), resourceCulture)
    End Function

    Friend Function GetText1216() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118743133), resourceCulture)
    End Function

    Friend Function GetText1217() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118668725), resourceCulture)
    End Function

    Friend Function GetText1218() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118668716), resourceCulture)
    End Function

    Friend Function GetText1219() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118668763), resourceCulture)
    End Function

    Friend Function GetText1220() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118668747), resourceCulture)
    End Function

    Friend Function GetText1221() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118668566), resourceCulture)
    End Function

    Friend Function GetText1222() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118745954), resourceCulture)
    End Function

    Friend Function GetText1223() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118668553), resourceCulture)
    End Function

    Friend Function GetText1224() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118668588), resourceCulture)
    End Function

    Friend Function GetText1225() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118668608), resourceCulture)
    End Function

    Friend Function GetText1226() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118668647), resourceCulture)
    End Function

    Friend Function GetText1227() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118667927), resourceCulture)
    End Function

    Friend Function GetText1228() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118667908), resourceCulture)
    End Function

    Friend Function GetText1229() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118667984), resourceCulture)
    End Function

    Friend Function GetText1230() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118668010), resourceCulture)
    End Function

    Friend Function GetText1231() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118667790), resourceCulture)
    End Function

    Friend Function GetText1232() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118667843), resourceCulture)
    End Function

    Friend Function GetText1233() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118668164), resourceCulture)
    End Function

    Friend Function GetText1234() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118668245), resourceCulture)
    End Function

    Friend Function GetText1235() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118668053), resourceCulture)
    End Function

    Friend Function GetText1236() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118668079), resourceCulture)
    End Function

    Friend Function GetText1237() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118668133), resourceCulture)
    End Function

    Friend Function GetText1238() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118667454), resourceCulture)
    End Function

    Friend Function GetText1239() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118667507), resourceCulture)
    End Function

    Friend Function GetText1240() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118667500), resourceCulture)
    End Function

    Friend Function GetText1241() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118667316), resourceCulture)
    End Function

    Friend Function GetText1242() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118667355), resourceCulture)
    End Function

    Friend Function GetText1243() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118667368), resourceCulture)
    End Function

    Friend Function GetText1244() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118667695), resourceCulture)
    End Function

    Friend Function GetText1245() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118667743), resourceCulture)
    End Function

    Friend Function GetText1246() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118702125), resourceCulture)
    End Function

    Friend Function GetText1247() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118667764), resourceCulture)
    End Function

    Friend Function GetText1248() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118667749), resourceCulture)
    End Function

    Friend Function GetText1249() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118667758), resourceCulture)
    End Function

    Friend Function GetText1250() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118667520), resourceCulture)
    End Function

    Friend Function GetText1251() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118667604), resourceCulture)
    End Function

    Friend Function GetText1252() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118667591), resourceCulture)
    End Function

    Friend Function GetText1253() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118667633), resourceCulture)
    End Function

    Friend Function GetText1254() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118667622), resourceCulture)
    End Function

    Friend Function GetText1255() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118654622), resourceCulture)
    End Function

    Friend Function GetText1256() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118654602), resourceCulture)
    End Function

    Friend Function GetText1257() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118654632), resourceCulture)
    End Function

    Friend Function GetText1258() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118654715), resourceCulture)
    End Function

    Friend Function GetText1259() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118654495), resourceCulture)
    End Function

    Friend Function GetText1260() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118654476), resourceCulture)
    End Function

    Friend Function GetText1261() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118654496), resourceCulture)
    End Function

    Friend Function GetText1262() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118654528), resourceCulture)
    End Function

    Friend Function GetText1263() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118654853), resourceCulture)
    End Function

    Friend Function GetText1264() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118654880), resourceCulture)
    End Function

    Friend Function GetText1265() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118654934), resourceCulture)
    End Function

    Friend Function GetText1266() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118654924), resourceCulture)
    End Function

    Friend Function GetText1267() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118654945), resourceCulture)
    End Function

    Friend Function GetText1268() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118654735), resourceCulture)
    End Function

    Friend Function GetText1269() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118654758), resourceCulture)
    End Function

    Friend Function GetText1270() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118654843), resourceCulture)
    End Function

    Friend Function GetText1271() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118654140), resourceCulture)
    End Function

    Friend Function GetText1272() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118654124), resourceCulture)
    End Function

    Friend Function GetText1273() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118654169), resourceCulture)
    End Function

    Friend Function GetText1274() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118654184), resourceCulture)
    End Function

    Friend Function GetText1275() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118653966), resourceCulture)
    End Function

    Friend Function GetText1276() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118653991), resourceCulture)
    End Function

    Friend Function GetText1277() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118654046), resourceCulture)
    End Function

    Friend Function GetText1278() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118654065), resourceCulture)
    End Function

    Friend Function GetText1279() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118654051), resourceCulture)
    End Function

    Friend Function GetText1280() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118654341), resourceCulture)
    End Function

    Friend Function GetText1281() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118654417), resourceCulture)
    End Function

    Friend Function GetText1282() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118654442), resourceCulture)
    End Function

    Friend Function GetText1283() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118654249), resourceCulture)
    End Function

    Friend Function GetText1284() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118654296), resourceCulture)
    End Function

    Friend Function GetText1285() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118654333), resourceCulture)
    End Function

    Friend Function GetText1286() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118653589), resourceCulture)
    End Function

    Friend Function GetText1287() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118653580), resourceCulture)
    End Function

    Friend Function GetText1288() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118653609), resourceCulture)
    End Function

    Friend Function GetText1289() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118653658), resourceCulture)
    End Function

    Friend Function GetText1290() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118653669), resourceCulture)
    End Function

    Friend Function GetText1291() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118653493), resourceCulture)
    End Function

    Friend Function GetText1292() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118735766), resourceCulture)
    End Function

    Friend Function GetText1293() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118653484), resourceCulture)
    End Function

    Friend Function GetText1294() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118653505), resourceCulture)
    End Function

    Friend Function GetText1295() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118653543), resourceCulture)
    End Function

    Friend Function GetText1296() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118653841), resourceCulture)
    End Function

    Friend Function GetText1297() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118653830), resourceCulture)
    End Function

    Friend Function GetText1298() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118720839), resourceCulture)
    End Function

    Friend Function GetText1299() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118653914), resourceCulture)
    End Function

    Friend Function GetText1300() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118653899), resourceCulture)
    End Function

    Friend Function GetText1301() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118653950), resourceCulture)
    End Function

    Friend Function GetText1302() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118653922), resourceCulture)
    End Function

    Friend Function GetText1303() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118653709), resourceCulture)
    End Function

    Friend Function GetText1304() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118653777), resourceCulture)
    End Function

    Friend Function GetText1305() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118653819), resourceCulture)
    End Function

    Friend Function GetText1306() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118653059), resourceCulture)
    End Function

    Friend Function GetText1307() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118653127), resourceCulture)
    End Function

    Friend Function GetText1308() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118652950), resourceCulture)
    End Function

    Friend Function GetText1309() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118652969), resourceCulture)
    End Function

    Friend Function GetText1310() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118653027), resourceCulture)
    End Function

    Friend Function GetText1311() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118653362), resourceCulture)
    End Function

    Friend Function GetText1312() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118653405), resourceCulture)
    End Function

    Friend Function GetText1313() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118653420), resourceCulture)
    End Function

    Friend Function GetText1314() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118653247), resourceCulture)
    End Function

    Friend Function GetText1315() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118653216), resourceCulture)
    End Function

    Friend Function GetText1316() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118653266), resourceCulture)
    End Function

    Friend Function GetText1317() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118653287), resourceCulture)
    End Function

    Friend Function GetText1318() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118656657), resourceCulture)
    End Function

    Friend Function GetText1319() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118656667), resourceCulture)
    End Function

    Friend Function GetText1320() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118656693), resourceCulture)
    End Function

    Friend Function GetText1321() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118656676), resourceCulture)
    End Function

    Friend Function GetText1322() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118656750), resourceCulture)
    End Function

    Friend Function GetText1323() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118656912), resourceCulture)
    End Function

    Friend Function GetText1324() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118656936), resourceCulture)
    End Function

    Friend Function GetText1325() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118657014), resourceCulture)
    End Function

    Friend Function GetText1326() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118656778), resourceCulture)
    End Function

    Friend Function GetText1327() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118656844), resourceCulture)
    End Function

    Friend Function GetText1328() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118656157), resourceCulture)
    End Function

    Friend Function GetText1329() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118656215), resourceCulture)
    End Function

    Friend Function GetText1330() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118656231), resourceCulture)
    End Function

    Friend Function GetText1331() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118656010), resourceCulture)
    End Function

    Friend Function GetText1332() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118656088), resourceCulture)
    End Function

    Friend Function GetText1333() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118656413), resourceCulture)
    End Function

    Friend Function GetText1334() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118656470), resourceCulture)
    End Function

    Friend Function GetText1335() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118656273), resourceCulture)
    End Function

    Friend Function GetText1336() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118656288), resourceCulture)
    End Function

    Friend Function GetText1337() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118656378), resourceCulture)
    End Function

    Friend Function GetText1338() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118655618), resourceCulture)
    End Function

    Friend Function GetText1339() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118655687), resourceCulture)
    End Function

    Friend Function GetText1340() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118655726), resourceCulture)
    End Function

    Friend Function GetText1341() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118655522), resourceCulture)
    End Function

    Friend Function GetText1342() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118655585), resourceCulture)
    End Function

    Friend Function GetText1343() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118655881), resourceCulture)
    End Function

    Friend Function GetText1344() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118655949), resourceCulture)
    End Function

    Friend Function GetText1345() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118715537), resourceCulture)
    End Function

    Friend Function GetText1346() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118655968), resourceCulture)
    End Function

    Friend Function GetText1347() As String
        Return ResourceManagerInstance().GetString(ResourceStrings.DecodeString(118655773), resourceCulture)
    End Function
End Module
