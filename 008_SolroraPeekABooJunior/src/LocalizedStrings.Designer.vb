Option Strict On
Option Explicit On

'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
 Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
Friend Module LocalizedStrings

    Private resourceMan As Global.System.Resources.ResourceManager

    Private resourceCulture As Global.System.Globalization.CultureInfo

    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    Friend Function GetResourceManager() As Global.System.Resources.ResourceManager
        If Object.ReferenceEquals(resourceMan, Nothing) Then
            Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager(StringResources.GetString(910716158), GetType(LocalizedStrings).Assembly)
            resourceMan = temp
        End If
        Return resourceMan
    End Function

    '''<summary>
    '''  Returns the culture used for all resource lookups using this strongly typed resource class.
    '''</summary>
    Friend Function GetCulture() As Global.System.Globalization.CultureInfo
        Return resourceCulture
    End Function

    '''<summary>
    '''  Overrides the current thread's CurrentUICulture property for all
    '''  resource lookups using this strongly typed resource class.
    '''</summary>
    Friend Sub SetCulture(ByVal value As Global.System.Globalization.CultureInfo)
        resourceCulture = value
    End Sub

    Friend Function GetStringResource1() As String
        Return GetResourceManager().GetString(StringResources.GetString(910716053), resourceCulture)
    End Function

    Friend Function GetStringResource2() As String
        Return GetResourceManager().GetString(StringResources.GetString(910720131), resourceCulture)
    End Function

    Friend Function GetStringResource3() As String
        Return GetResourceManager().GetString(StringResources.GetString(910716037), resourceCulture)
    End Function

    Friend Function GetBitmapResource4() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910715997), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource5() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910715977), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource6() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910716020), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource7() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910715931), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetIconResource8() As System.Drawing.Icon
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910715906), resourceCulture)
        Return CType(obj, System.Drawing.Icon)
    End Function

    Friend Function GetBitmapResource9() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910715943), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource10() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910716362), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource11() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910716402), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetIconResource12() As System.Drawing.Icon
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910716314), resourceCulture)
        Return CType(obj, System.Drawing.Icon)
    End Function

    Friend Function GetBitmapResource13() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910716288), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetIconResource14() As System.Drawing.Icon
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910716326), resourceCulture)
        Return CType(obj, System.Drawing.Icon)
    End Function

    Friend Function GetBitmapResource15() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910716236), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource16() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910716272), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource17() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910716180), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetIconResource18() As System.Drawing.Icon
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910716215), resourceCulture)
        Return CType(obj, System.Drawing.Icon)
    End Function

    Friend Function GetBitmapResource19() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910716633), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource20() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910716617), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource21() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910716656), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource22() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910716566), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource23() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910716545), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource24() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910716587), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetStringResource25() As String
        Return GetResourceManager().GetString(StringResources.GetString(910716501), resourceCulture)
    End Function

    Friend Function GetBitmapResource26() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910716539), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource27() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910716522), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource28() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910716443), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource29() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910716423), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource30() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910716468), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetStringResource31() As String
        Return GetResourceManager().GetString(StringResources.GetString(910716450), resourceCulture)
    End Function

    Friend Function GetStringResource32() As String
        Return GetResourceManager().GetString(StringResources.GetString(910716880), resourceCulture)
    End Function

    Friend Function GetStringResource33() As String
        Return GetResourceManager().GetString(StringResources.GetString(910716916), resourceCulture)
    End Function

    Friend Function GetStringResource34() As String
        Return GetResourceManager().GetString(StringResources.GetString(910716897), resourceCulture)
    End Function

    Friend Function GetStringResource35() As String
        Return GetResourceManager().GetString(StringResources.GetString(910716812), resourceCulture)
    End Function

    Friend Function GetStringResource36() As String
        Return GetResourceManager().GetString(StringResources.GetString(910716859), resourceCulture)
    End Function

    Friend Function GetStringResource37() As String
        Return GetResourceManager().GetString(StringResources.GetString(910716838), resourceCulture)
    End Function

    Friend Function GetBitmapResource38() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910716740), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource39() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910716786), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource40() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910716697), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource41() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910716672), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource42() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910716718), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource43() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910713045), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetStringResource44() As String
        Return GetResourceManager().GetString(StringResources.GetString(910713084), resourceCulture)
    End Function

    Friend Function GetStringResource45() As String
        Return GetResourceManager().GetString(StringResources.GetString(910713062), resourceCulture)
    End Function

    Friend Function GetStringResource46() As String
        Return GetResourceManager().GetString(StringResources.GetString(910712982), resourceCulture)
    End Function

    Friend Function GetBitmapResource47() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910712962), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource48() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910712999), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetStringResource49() As String
        Return GetResourceManager().GetString(StringResources.GetString(910712907), resourceCulture)
    End Function

    Friend Function GetStringResource50() As String
        Return GetResourceManager().GetString(StringResources.GetString(910712948), resourceCulture)
    End Function

    Friend Function GetStringResource51() As String
        Return GetResourceManager().GetString(StringResources.GetString(910712929), resourceCulture)
    End Function

    Friend Function GetStringResource52() As String
        Return GetResourceManager().GetString(StringResources.GetString(910712840), resourceCulture)
    End Function

    Friend Function GetStringResource53() As String
        Return GetResourceManager().GetString(StringResources.GetString(910712881), resourceCulture)
    End Function

    Friend Function GetBitmapResource54() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910713342), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetStringResource55() As String
        Return GetResourceManager().GetString(StringResources.GetString(910713329), resourceCulture)
    End Function

    Friend Function GetStringResource56() As String
        Return GetResourceManager().GetString(StringResources.GetString(910713229), resourceCulture)
    End Function

    Friend Function GetStringResource57() As String
        Return GetResourceManager().GetString(StringResources.GetString(910713266), resourceCulture)
    End Function

    Friend Function GetStringResource58() As String
        Return GetResourceManager().GetString(StringResources.GetString(910713173), resourceCulture)
    End Function

    Friend Function GetStringResource59() As String
        Return GetResourceManager().GetString(StringResources.GetString(910713209), resourceCulture)
    End Function

    Friend Function GetStringResource60() As String
        Return GetResourceManager().GetString(StringResources.GetString(910713119), resourceCulture)
    End Function

    Friend Function GetStringResource61() As String
        Return GetResourceManager().GetString(StringResources.GetString(910713088), resourceCulture)
    End Function

    Friend Function GetStringResource62() As String
        Return GetResourceManager().GetString(StringResources.GetString(910713121), resourceCulture)
    End Function

    Friend Function GetStringResource63() As String
        Return GetResourceManager().GetString(StringResources.GetString(910713596), resourceCulture)
    End Function

    Friend Function GetBitmapResource64() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910713577), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource65() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910713484), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource66() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910713514), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource67() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910713422), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetStringResource68() As String
        Return GetResourceManager().GetString(StringResources.GetString(910713460), resourceCulture)
    End Function

    Friend Function GetStringResource69() As String
        Return GetResourceManager().GetString(StringResources.GetString(910713374), resourceCulture)
    End Function

    Friend Function GetIconResource70() As System.Drawing.Icon
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910713351), resourceCulture)
        Return CType(obj, System.Drawing.Icon)
    End Function

    Friend Function GetStringResource71() As String
        Return GetResourceManager().GetString(StringResources.GetString(910713398), resourceCulture)
    End Function

    Friend Function GetStringResource72() As String
        Return GetResourceManager().GetString(StringResources.GetString(910713379), resourceCulture)
    End Function

    Friend Function GetStringResource73() As String
        Return GetResourceManager().GetString(StringResources.GetString(910713809), resourceCulture)
    End Function

    Friend Function GetBitmapResource74() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910713792), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetStringResource75() As String
        Return GetResourceManager().GetString(StringResources.GetString(910713838), resourceCulture)
    End Function

    Friend Function GetStringResource76() As String
        Return GetResourceManager().GetString(StringResources.GetString(910713753), resourceCulture)
    End Function

    Friend Function GetStringResource77() As String
        Return GetResourceManager().GetString(StringResources.GetString(910713738), resourceCulture)
    End Function

    Friend Function GetStringResource78() As String
        Return GetResourceManager().GetString(StringResources.GetString(910713772), resourceCulture)
    End Function

    Friend Function GetStringResource79() As String
        Return GetResourceManager().GetString(StringResources.GetString(910713686), resourceCulture)
    End Function

    Friend Function GetBitmapResource80() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910713665), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetStringResource81() As String
        Return GetResourceManager().GetString(StringResources.GetString(910713706), resourceCulture)
    End Function

    Friend Function GetStringResource82() As String
        Return GetResourceManager().GetString(StringResources.GetString(910713627), resourceCulture)
    End Function

    Friend Function GetStringResource83() As String
        Return GetResourceManager().GetString(StringResources.GetString(910713614), resourceCulture)
    End Function

    Friend Function GetStringResource84() As String
        Return GetResourceManager().GetString(StringResources.GetString(910713660), resourceCulture)
    End Function

    Friend Function GetStringResource85() As String
        Return GetResourceManager().GetString(StringResources.GetString(910713643), resourceCulture)
    End Function

    Friend Function GetStringResource86() As String
        Return GetResourceManager().GetString(StringResources.GetString(910714069), resourceCulture)
    End Function

    Friend Function GetStringResource87() As String
        Return GetResourceManager().GetString(StringResources.GetString(910714048), resourceCulture)
    End Function

    Friend Function GetStringResource88() As String
        Return GetResourceManager().GetString(StringResources.GetString(910714089), resourceCulture)
    End Function

    Friend Function GetStringResource89() As String
        Return GetResourceManager().GetString(StringResources.GetString(910714003), resourceCulture)
    End Function

    Friend Function GetStringResource90() As String
        Return GetResourceManager().GetString(StringResources.GetString(910714046), resourceCulture)
    End Function

    Friend Function GetStringResource91() As String
        Return GetResourceManager().GetString(StringResources.GetString(910714023), resourceCulture)
    End Function

    Friend Function GetStringResource92() As String
        Return GetResourceManager().GetString(StringResources.GetString(910713946), resourceCulture)
    End Function

    Friend Function GetStringResource93() As String
        Return GetResourceManager().GetString(StringResources.GetString(910713932), resourceCulture)
    End Function

    Friend Function GetStringResource94() As String
        Return GetResourceManager().GetString(StringResources.GetString(910713972), resourceCulture)
    End Function

    Friend Function GetStringResource95() As String
        Return GetResourceManager().GetString(StringResources.GetString(910713860), resourceCulture)
    End Function

    Friend Function GetStringResource96() As String
        Return GetResourceManager().GetString(StringResources.GetString(910714319), resourceCulture)
    End Function

    Friend Function GetStringResource97() As String
        Return GetResourceManager().GetString(StringResources.GetString(910714342), resourceCulture)
    End Function

    Friend Function GetStringResource98() As String
        Return GetResourceManager().GetString(StringResources.GetString(910714294), resourceCulture)
    End Function

    Friend Function GetStringResource99() As String
        Return GetResourceManager().GetString(StringResources.GetString(910714177), resourceCulture)
    End Function

    Friend Function GetStringResource100() As String
        Return GetResourceManager().GetString(StringResources.GetString(910714119), resourceCulture)
    End Function

    Friend Function GetStringResource101() As String
        Return GetResourceManager().GetString(StringResources.GetString(910714578), resourceCulture)
    End Function

    Friend Function GetStringResource102() As String
        Return GetResourceManager().GetString(StringResources.GetString(910714560), resourceCulture)
    End Function

    Friend Function GetStringResource103() As String
        Return GetResourceManager().GetString(StringResources.GetString(910714606), resourceCulture)
    End Function

    Friend Function GetBitmapResource104() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910714517), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetStringResource105() As String
        Return GetResourceManager().GetString(StringResources.GetString(910714502), resourceCulture)
    End Function

    Friend Function GetStringResource106() As String
        Return GetResourceManager().GetString(StringResources.GetString(910714544), resourceCulture)
    End Function

    Friend Function GetBitmapResource107() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910714528), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource108() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910714449), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource109() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910714493), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource110() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910714470), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource111() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910714384), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetStringResource112() As String
        Return GetResourceManager().GetString(StringResources.GetString(910714426), resourceCulture)
    End Function

    Friend Function GetStringResource113() As String
        Return GetResourceManager().GetString(StringResources.GetString(910714845), resourceCulture)
    End Function

    Friend Function GetStringResource114() As String
        Return GetResourceManager().GetString(StringResources.GetString(910714823), resourceCulture)
    End Function

    Friend Function GetBitmapResource115() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910714868), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource116() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910714851), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource117() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910714764), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource118() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910714808), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource119() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910714788), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource120() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910714699), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource121() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910714735), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource122() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910714645), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetBitmapResource123() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910714682), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetStringResource124() As String
        Return GetResourceManager().GetString(StringResources.GetString(910714663), resourceCulture)
    End Function

    Friend Function GetStringResource125() As String
        Return GetResourceManager().GetString(StringResources.GetString(910711031), resourceCulture)
    End Function

    Friend Function GetStringResource126() As String
        Return GetResourceManager().GetString(StringResources.GetString(910710927), resourceCulture)
    End Function

    Friend Function GetStringResource127() As String
        Return GetResourceManager().GetString(StringResources.GetString(910715562), resourceCulture)
    End Function

    Friend Function GetStringResource128() As String
        Return GetResourceManager().GetString(StringResources.GetString(910710868), resourceCulture)
    End Function

    Friend Function GetStringResource129() As String
        Return GetResourceManager().GetString(StringResources.GetString(910720169), resourceCulture)
    End Function

    Friend Function GetStringResource130() As String
        Return GetResourceManager().GetString(StringResources.GetString(910710805), resourceCulture)
    End Function

    Friend Function GetStringResource131() As String
        Return GetResourceManager().GetString(StringResources.GetString(910710845), resourceCulture)
    End Function

    Friend Function GetStringResource132() As String
        Return GetResourceManager().GetString(StringResources.GetString(910710825), resourceCulture)
    End Function

    Friend Function GetStringResource133() As String
        Return GetResourceManager().GetString(StringResources.GetString(910711255), resourceCulture)
    End Function

    Friend Function GetStringResource134() As String
        Return GetResourceManager().GetString(StringResources.GetString(910711192), resourceCulture)
    End Function

    Friend Function GetStringResource135() As String
        Return GetResourceManager().GetString(StringResources.GetString(910711212), resourceCulture)
    End Function

    Friend Function GetStringResource136() As String
        Return GetResourceManager().GetString(StringResources.GetString(910711129), resourceCulture)
    End Function

    Friend Function GetStringResource137() As String
        Return GetResourceManager().GetString(StringResources.GetString(910711156), resourceCulture)
    End Function

    Friend Function GetStringResource138() As String
        Return GetResourceManager().GetString(StringResources.GetString(910711043), resourceCulture)
    End Function

    Friend Function GetStringResource139() As String
        Return GetResourceManager().GetString(StringResources.GetString(910711091), resourceCulture)
    End Function

    Friend Function GetStringResource140() As String
        Return GetResourceManager().GetString(StringResources.GetString(910711073), resourceCulture)
    End Function

    Friend Function GetBitmapResource141() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResources.GetString(910711503), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    Friend Function GetStringResource142() As String
        Return GetResourceManager().GetString(StringResources.GetString(910711489), resourceCulture)
    End Function

    Friend Function GetStringResource143() As String
        Return GetResourceManager().GetString(StringResources.GetString(910711535), resourceCulture)
    End Function

    Friend Function GetStringResource144() As String
        Return GetResourceManager().GetString(StringResources.GetString(910711453), resourceCulture)
    End Function

    Friend Function GetStringResource145() As String
        Return GetResourceManager().GetString(StringResources.GetString(910711439), resourceCulture)
    End Function

    Friend Function GetStringResource146() As String
        Return GetResourceManager().GetString(StringResources.GetString(910711484), resourceCulture)
    End Function

    Friend Function GetStringResource147() As String
        Return GetResourceManager().GetString(StringResources.GetString(910711466), resourceCulture)
    End Function

    Friend Function GetStringResource148() As String
        Return GetResourceManager().GetString(StringResources.GetString(910711385), resourceCulture)
    End Function

End Module
