' Wraps one instance of a single WMI class from System.Management behind typed getters,
' persistence calls and method invocations; the class and namespace names come from
' ResourceStrings.DecodeString. An instance is built either from a path or from an existing
' object. Path constructors go through InitializeObject, which checks the class with TryBindObject
' and IsMatchingClass; all getters then read through _currentObject, whichever route set it. The
' _isFromBaseObject flag decides whether members that need a live ManagementObject run, or return
' Nothing or zero without doing anything. Shared query methods pick a scope in this order: an
' explicit scope, the shared _defaultScope, then a new scope on the decoded namespace.
' ParseWmiDateTime and ToWmiDateTime convert between fixed-width datetime strings and DateTime
' using the local time zone offset.
Option Explicit On 

Imports System.ComponentModel
Imports System.Management
Imports System.Globalization

Partial Friend NotInheritable Class ManagementObjectWrapper
    Inherits System.ComponentModel.Component
    
    'Private members that hold property values
    Private _propertyHolder As PropertyHolder
    ''' <summary>
    ''' The live object used for scope, path, Put, Delete and InvokeMethod. The path constructors
    ''' and the ManagementObject constructor set it; it stays Nothing when a ManagementBaseObject is
    ''' wrapped. That is why each member that touches it tests _isFromBaseObject first.
    ''' </summary>
    Private _managementObject As System.Management.ManagementObject
    ''' <summary>
    ''' ResetState sets this True in every constructor, including those that bind to an existing
    ''' instance. Afterwards only SetIsNewObject changes it.
    ''' </summary>
    Private _isNewObject As Boolean
    ''' <summary>
    ''' Assigned only by the ManagementBaseObject constructor, and read by no shown member; the
    ''' getters reach the same object through _currentObject.
    ''' </summary>
    Private _baseObject As System.Management.ManagementBaseObject
    ''' <summary>
    ''' The object every property getter reads. It refers to the same object as _managementObject or
    ''' _baseObject, so the getters behave the same for both construction routes.
    ''' </summary>
    Private _currentObject As System.Management.ManagementBaseObject
    ''' <summary>
    ''' True only after the ManagementBaseObject constructor. It turns scope, path, save, delete and
    ''' method calls into no-ops or Nothing/zero results.
    ''' </summary>
    Private _isFromBaseObject As Boolean
    
    ''' <summary>
    ''' Decoded once when the type initialises. GetDefaultNamespace, GetAllInScope and
    ''' QueryInstances decode the same key again instead of reading this field, so changing one of
    ''' them does not change the others; CreateNewInstance does read the field.
    ''' </summary>
    Private Shared _defaultNamespace As String = ResourceStrings.DecodeString(118747009)
    ''' <summary>
    ''' Fallback for GetClassName, and the class bound by CreateNewInstance and
    ''' EnableStaticAddresses. The query methods decode the same key directly rather than using this
    ''' field.
    ''' </summary>
    Private Shared _wmiClassName As String = ResourceStrings.DecodeString(118747056)
    ''' <summary>
    ''' Shared by every instance. While it is Nothing, each query or creation call builds a fresh,
    ''' unstored scope. No constructor consults it; a path constructor given no scope passes Nothing
    ''' straight to ManagementObject.
    ''' </summary>
    Private Shared _defaultScope As ManagementScope = Nothing
    
    ''' <summary>
    ''' Passes a Nothing path, so InitializeObject skips class validation and the resulting
    ''' ManagementObject has no path.
    ''' </summary>
    Friend Sub New()
        MyBase.New
        Me.InitializeObject(CType(Nothing,ManagementScope), CType(Nothing,ManagementPath), CType(Nothing,ObjectGetOptions))
    End Sub
    
    ''' <summary>
    ''' BuildObjectPath turns the key value into a path string. Because the scope argument is
    ''' Nothing, _defaultScope is not used here.
    ''' </summary>
    Friend Sub New(ByVal keyValue As String)
        MyBase.New
        Me.InitializeObject(CType(Nothing,ManagementScope), New ManagementPath(BuildObjectPath(keyValue)), CType(Nothing,ObjectGetOptions))
    End Sub
    
    ''' <summary>
    ''' Same as the key-only constructor, but with an explicit scope for both validation and the
    ''' created object.
    ''' </summary>
    Friend Sub New(ByVal mgmtScope As ManagementScope, ByVal keyValue As String)
        MyBase.New
        Me.InitializeObject(mgmtScope, New ManagementPath(BuildObjectPath(keyValue)), CType(Nothing,ObjectGetOptions))
    End Sub
    
    Friend Sub New(ByVal path As ManagementPath, ByVal getOptions As ObjectGetOptions)
        MyBase.New
        Me.InitializeObject(CType(Nothing,ManagementScope), path, getOptions)
    End Sub
    
    Friend Sub New(ByVal mgmtScope As ManagementScope, ByVal path As ManagementPath)
        MyBase.New
        Me.InitializeObject(mgmtScope, path, CType(Nothing,ObjectGetOptions))
    End Sub
    
    Friend Sub New(ByVal path As ManagementPath)
        MyBase.New
        Me.InitializeObject(CType(Nothing,ManagementScope), path, CType(Nothing,ObjectGetOptions))
    End Sub
    
    ''' <summary>
    ''' The path overloads above forward here or to InitializeObject, supplying Nothing for each
    ''' argument they omit.
    ''' </summary>
    Friend Sub New(ByVal mgmtScope As ManagementScope, ByVal path As ManagementPath, ByVal getOptions As ObjectGetOptions)
        MyBase.New
        Me.InitializeObject(mgmtScope, path, getOptions)
    End Sub
    
    ''' <summary>
    ''' Wraps an existing live object without fetching it again. The object must pass
    ''' IsMatchingClass, or an ArgumentException with a decoded message is thrown. Visual Basic
    ''' overload resolution picks this constructor whenever the argument's static type is
    ''' ManagementObject, as in CreateNewInstance.
    ''' </summary>
    Friend Sub New(ByVal theObject As ManagementObject)
        MyBase.New
        Me.ResetState
        ' On failure the exception escapes before any field except those from ResetState is
        ' assigned.
        If Me.IsMatchingClass(theObject) Then
            Me._managementObject = theObject
            Me._propertyHolder = New PropertyHolder(Me._managementObject)
            Me._currentObject = Me._managementObject
        Else
            Throw New ArgumentException(ResourceStrings.DecodeString(118747052))
        End If
    End Sub
    
    ''' <summary>
    ''' Wraps a plain property bag that has no usable path. A ManagementObject passed with static
    ''' type ManagementBaseObject also lands here and loses scope, path, save and method support.
    ''' </summary>
    Friend Sub New(ByVal theObject As ManagementBaseObject)
        MyBase.New
        Me.ResetState
        If Me.IsMatchingClass(theObject) Then
            Me._baseObject = theObject
            Me._propertyHolder = New PropertyHolder(theObject)
            Me._currentObject = Me._baseObject
            ' From here on, GetScope and GetPath return Nothing, and Save, Delete and the method
            ' wrappers do nothing or return zero.
            Me._isFromBaseObject = true
        Else
            Throw New ArgumentException(ResourceStrings.DecodeString(118747052))
        End If
    End Sub
    
    ''' <summary>
    ''' Decodes on every call instead of returning _defaultNamespace; both use the same key.
    ''' </summary>
    Friend Function GetDefaultNamespace() As String
        Return ResourceStrings.DecodeString(118747009)
    End Function
    
    ''' <summary>
    ''' Prefers the string held in the wrapped object's property under a decoded key. It falls back
    ''' to the decoded default when no object is set, when the object has no ClassPath, or when that
    ''' property is null or empty.
    ''' </summary>
    Friend Function GetClassName() As String
        Dim ret As String = _wmiClassName
        ' During InitializeObject, _currentObject is still Nothing, so validation in a path
        ' constructor compares against the decoded default name.
        If (Not (_currentObject) Is Nothing) AndAlso (Not (_currentObject.ClassPath) Is Nothing) Then
            ret = CType(_currentObject.Item(ResourceStrings.DecodeString(118746862)), String)
            ' The empty test compares object references with String.Empty, not string contents.
            If ((ret Is Nothing) OrElse (CType(ret, Object) Is CType(String.Empty, Object))) Then
                ret = _wmiClassName
            End If
        End If
        Return ret
    End Function
    
    Friend Function GetPropertyHolder() As PropertyHolder
        Return _propertyHolder
    End Function
    
    Friend Function GetCurrentObject() As System.Management.ManagementBaseObject
        Return _currentObject
    End Function
    
    ''' <summary>
    ''' Returns Nothing for base-object wrappers instead of throwing, so callers must handle a
    ''' Nothing scope.
    ''' </summary>
    Friend Function GetScope() As ManagementScope
        If (Not (_isFromBaseObject)) Then
            Return _managementObject.Scope
        Else
            Return Nothing
        End If
    End Function
    
    ''' <summary>
    ''' Base-object wrappers ignore the new scope without any signal.
    ''' </summary>
    Friend Sub SetScope(ByVal mgmtScope As ManagementScope)
        If (Not (_isFromBaseObject)) Then
            _managementObject.Scope = mgmtScope
        End If
    End Sub
    
    Friend Function IsNewObject() As Boolean
        Return _isNewObject
    End Function
    
    Friend Sub SetIsNewObject(ByVal value As Boolean)
        _isNewObject = value
    End Sub
    
    ''' <summary>
    ''' Like GetScope, returns Nothing when only a ManagementBaseObject is wrapped.
    ''' </summary>
    Friend Function GetPath() As ManagementPath
        If (Not (_isFromBaseObject)) Then
            Return _managementObject.Path
        Else
            Return Nothing
        End If
    End Function
    
    ''' <summary>
    ''' Validates before assigning, so an ArgumentException leaves the current path unchanged.
    ''' Validation runs with a Nothing scope and options, not with the object's current scope.
    ''' </summary>
    Friend Sub SetPath(ByVal path As ManagementPath)
        If (Not (_isFromBaseObject)) Then
            ' _currentObject is set by now, so TryBindObject compares the new path's class with
            ' the name read from the currently wrapped object.
            If (Not (TryBindObject(Nothing, path, Nothing))) Then
                Throw New ArgumentException(ResourceStrings.DecodeString(118747052))
            End If
            _managementObject.Path = path
        End If
    End Sub
    
    ''' <summary>
    ''' The returned scope is the shared instance itself, so changing its options affects every
    ''' later query and creation call.
    ''' </summary>
    Friend Shared Function GetDefaultScope() As ManagementScope
        Return _defaultScope
    End Function
    
    ''' <summary>
    ''' Affects later query methods, CreateNewInstance and EnableStaticAddresses. It does not affect
    ''' wrappers already built or the path constructors.
    ''' </summary>
    Friend Shared Sub SetDefaultScope(ByVal mgmtScope As ManagementScope)
        _defaultScope = mgmtScope
    End Sub
    
    ''' <summary>
    ''' String getters return the property as stored; a null property comes back as Nothing. Each
    ''' call decodes the property name again, and nothing is cached in the wrapper.
    ''' </summary>
    Friend Function GetName() As String
        Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118747087)),String)
    End Function
    
    Friend Function GetDescription() As String
        Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118747133)),String)
    End Function
    
    ''' <summary>
    ''' A non-string value under this key would make CType throw InvalidCastException instead of
    ''' returning Nothing.
    ''' </summary>
    Friend Function GetSystemName() As String
        Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118747119)),String)
    End Function
    
    ''' <summary>
    ''' Each Is...Null method tests the raw property for Nothing. Callers need it because the
    ''' matching getter maps null to zero or DateTime.MinValue, which cannot be told apart from a
    ''' stored value.
    ''' </summary>
    Friend Function IsDhcpLeaseExpiresNull() As Boolean
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746887)) Is Nothing) Then
            Return true
        Else
            Return false
        End If
    End Function
    
    ''' <summary>
    ''' Null maps to DateTime.MinValue. A present value goes through ParseWmiDateTime, which throws
    ''' ArgumentOutOfRangeException unless the string is exactly 25 characters long and its fields
    ''' parse.
    ''' </summary>
    Friend Function GetDhcpLeaseExpires() As DateTime
        If (Not (Me._currentObject.Item(ResourceStrings.DecodeString(118746887))) Is Nothing) Then
            Return ParseWmiDateTime(CType(Me._currentObject.Item(ResourceStrings.DecodeString(118746887)),String))
        Else
            Return DateTime.MinValue
        End If
    End Function
    
    Friend Function GetDnsDomain() As String
        Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118746928)),String)
    End Function
    
    Friend Function GetDnsHostName() As String
        Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118746922)),String)
    End Function
    
    Friend Function GetServiceName() As String
        Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118746969)),String)
    End Function
    
    ''' <summary>
    ''' Same pattern as the other string getters: no null check, so Nothing passes through.
    ''' </summary>
    Friend Function GetSettingId() As String
        Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118746955)),String)
    End Function
    
    Friend Function IsTcpipNetbiosOptionNull() As Boolean
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746982)) Is Nothing) Then
            Return true
        Else
            Return false
        End If
    End Function
    
    ''' <summary>
    ''' Unlike the numeric getters, null maps to the enum member whose underlying value is 10 rather
    ''' than to zero. A present value goes through Convert.ToInt32 and is cast with no range check,
    ''' so a number with no named member still comes back as that enum value.
    ''' </summary>
    Friend Function GetTcpipNetbiosOption() As TcpipNetbiosOption
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746982)) Is Nothing) Then
            Return CType(System.Convert.ToInt32(10),TcpipNetbiosOption)
        Else
            Return CType(System.Convert.ToInt32(Me._currentObject.Item(ResourceStrings.DecodeString(118746982))),TcpipNetbiosOption)
        End If
    End Function
    
    ''' <summary>
    ''' Returned in whatever text form the service stores; no reformatting happens here.
    ''' </summary>
    Friend Function GetMacAddress() As String
        Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118746269)),String)
    End Function
    
    Friend Function IsMtuNull() As Boolean
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746240)) Is Nothing) Then
            Return true
        Else
            Return false
        End If
    End Function
    
    ''' <summary>
    ''' Numeric getters return zero for a null property, so zero is ambiguous without IsMtuNull.
    ''' CType from Object uses Visual Basic's runtime conversion, not a strict unboxing, so any
    ''' numeric or numeric-string value is accepted.
    ''' </summary>
    Friend Function GetMtu() As UInteger
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746240)) Is Nothing) Then
            Return CType(System.Convert.ToUInt32(0),UInteger)
        Else
            Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118746240)),UInteger)
        End If
    End Function
    
    Friend Function IsDhcpLeaseObtainedNull() As Boolean
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746290)) Is Nothing) Then
            Return true
        Else
            Return false
        End If
    End Function
    
    ''' <summary>
    ''' Follows the same null-to-MinValue rule as GetDhcpLeaseExpires, and carries the same parsing
    ''' exceptions.
    ''' </summary>
    Friend Function GetDhcpLeaseObtained() As DateTime
        If (Not (Me._currentObject.Item(ResourceStrings.DecodeString(118746290))) Is Nothing) Then
            Return ParseWmiDateTime(CType(Me._currentObject.Item(ResourceStrings.DecodeString(118746290)),String))
        Else
            Return DateTime.MinValue
        End If
    End Function
    
    Friend Function IsInterfaceIndexNull() As Boolean
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746284)) Is Nothing) Then
            Return true
        Else
            Return false
        End If
    End Function
    
    ''' <summary>
    ''' Converted to ULong at run time; a negative or non-numeric stored value throws instead of
    ''' returning zero.
    ''' </summary>
    Friend Function GetInterfaceIndex() As ULong
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746284)) Is Nothing) Then
            Return CType(System.Convert.ToUInt64(0),ULong)
        Else
            Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118746284)),ULong)
        End If
    End Function
    
    Friend Function IsKeepAliveIntervalNull() As Boolean
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746331)) Is Nothing) Then
            Return true
        Else
            Return false
        End If
    End Function
    
    ''' <summary>
    ''' A stored 0 and a null property both return 0 here; check IsKeepAliveIntervalNull to tell
    ''' them apart.
    ''' </summary>
    Friend Function GetKeepAliveInterval() As UInteger
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746331)) Is Nothing) Then
            Return CType(System.Convert.ToUInt32(0),UInteger)
        Else
            Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118746331)),UInteger)
        End If
    End Function
    
    Friend Function IsKeepAliveTimeNull() As Boolean
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746367)) Is Nothing) Then
            Return true
        Else
            Return false
        End If
    End Function
    
    Friend Function GetKeepAliveTime() As UInteger
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746367)) Is Nothing) Then
            Return CType(System.Convert.ToUInt32(0),UInteger)
        Else
            Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118746367)),UInteger)
        End If
    End Function
    
    Friend Function GetCaption() As String
        Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118743080)),String)
    End Function
    
    Friend Function GetDatabasePath() As String
        Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118746131)),String)
    End Function
    
    Friend Function GetDhcpServer() As String
        Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118746165)),String)
    End Function
    
    Friend Function IsIndexNull() As Boolean
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746168)) Is Nothing) Then
            Return true
        Else
            Return false
        End If
    End Function
    
    ''' <summary>
    ''' Same null-to-zero rule, widened to ULong.
    ''' </summary>
    Friend Function GetIndex() As ULong
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746168)) Is Nothing) Then
            Return CType(System.Convert.ToUInt64(0),ULong)
        Else
            Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118746168)),ULong)
        End If
    End Function
    
    Friend Function IsIpConnectionMetricNull() As Boolean
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746194)) Is Nothing) Then
            Return true
        Else
            Return false
        End If
    End Function
    
    Friend Function GetIpConnectionMetric() As ULong
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746194)) Is Nothing) Then
            Return CType(System.Convert.ToUInt64(0),ULong)
        Else
            Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118746194)),ULong)
        End If
    End Function
    
    Friend Function IsTcpMaxDataRetransmissionsNull() As Boolean
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746229)) Is Nothing) Then
            Return true
        Else
            Return false
        End If
    End Function
    
    ''' <summary>
    ''' For example, a stored 5 returns 5, and a missing value returns 0 just as a stored 0 would.
    ''' </summary>
    Friend Function GetTcpMaxDataRetransmissions() As UInteger
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746229)) Is Nothing) Then
            Return CType(System.Convert.ToUInt32(0),UInteger)
        Else
            Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118746229)),UInteger)
        End If
    End Function
    
    Friend Function IsTcpMaxConnectRetransmissionsNull() As Boolean
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746212)) Is Nothing) Then
            Return true
        Else
            Return false
        End If
    End Function
    
    Friend Function GetTcpMaxConnectRetransmissions() As UInteger
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746212)) Is Nothing) Then
            Return CType(System.Convert.ToUInt32(0),UInteger)
        Else
            Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118746212)),UInteger)
        End If
    End Function
    
    Friend Function IsTcpNumConnectionsNull() As Boolean
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746512)) Is Nothing) Then
            Return true
        Else
            Return false
        End If
    End Function
    
    ''' <summary>
    ''' Each call reads the property again from _currentObject; no value is held in the wrapper.
    ''' </summary>
    Friend Function GetTcpNumConnections() As UInteger
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746512)) Is Nothing) Then
            Return CType(System.Convert.ToUInt32(0),UInteger)
        Else
            Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118746512)),UInteger)
        End If
    End Function
    
    Friend Function IsTcpWindowSizeNull() As Boolean
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746510)) Is Nothing) Then
            Return true
        Else
            Return false
        End If
    End Function
    
    Friend Function GetTcpWindowSize() As UInteger
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746510)) Is Nothing) Then
            Return CType(System.Convert.ToUInt32(0),UInteger)
        Else
            Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118746510)),UInteger)
        End If
    End Function
    
    Friend Function IsTcpUseRfc1122Null() As Boolean
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746534)) Is Nothing) Then
            Return true
        Else
            Return false
        End If
    End Function
    
    Friend Function GetTcpUseRfc1122() As ULong
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746534)) Is Nothing) Then
            Return CType(System.Convert.ToUInt64(0),ULong)
        Else
            Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118746534)),ULong)
        End If
    End Function
    
    Friend Function IsDefaultTimeToLiveNull() As Boolean
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746588)) Is Nothing) Then
            Return true
        Else
            Return false
        End If
    End Function
    
    ''' <summary>
    ''' Shares its decoded property key with the input that SetDefaultTypeOfService fills, as the
    ''' two method names suggest; the keys differ.
    ''' </summary>
    Friend Function GetDefaultTimeToLive() As UInteger
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746588)) Is Nothing) Then
            Return CType(System.Convert.ToUInt32(0),UInteger)
        Else
            Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118746588)),UInteger)
        End If
    End Function
    
    Friend Function IsDefaultTypeOfServiceNull() As Boolean
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746615)) Is Nothing) Then
            Return true
        Else
            Return false
        End If
    End Function
    
    ''' <summary>
    ''' This key is also the input name filled by SetDefaultTypeOfService, but invoking that method
    ''' does not update the value returned here from the wrapped object.
    ''' </summary>
    Friend Function GetDefaultTypeOfService() As UInteger
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746615)) Is Nothing) Then
            Return CType(System.Convert.ToUInt32(0),UInteger)
        Else
            Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118746615)),UInteger)
        End If
    End Function
    
    Friend Function IsArpUseEtherSnapNull() As Boolean
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746596)) Is Nothing) Then
            Return true
        Else
            Return false
        End If
    End Function
    
    Friend Function GetArpUseEtherSnap() As ULong
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746596)) Is Nothing) Then
            Return CType(System.Convert.ToUInt64(0),ULong)
        Else
            Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118746596)),ULong)
        End If
    End Function
    
    Friend Function IsGatewayCostMetricNull() As Boolean
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746397)) Is Nothing) Then
            Return true
        Else
            Return false
        End If
    End Function
    
    ''' <summary>
    ''' This key is also the output read into resultId by EnableStaticAddresses;
    ''' SetGatewayCostMetric fills a different key.
    ''' </summary>
    Friend Function GetGatewayCostMetric() As UInteger
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746397)) Is Nothing) Then
            Return CType(System.Convert.ToUInt32(0),UInteger)
        Else
            Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118746397)),UInteger)
        End If
    End Function
    
    Friend Function IsArpAlwaysSourceRouteNull() As Boolean
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746381)) Is Nothing) Then
            Return true
        Else
            Return false
        End If
    End Function
    
    Friend Function GetArpAlwaysSourceRoute() As UInteger
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746381)) Is Nothing) Then
            Return CType(System.Convert.ToUInt32(0),UInteger)
        Else
            Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118746381)),UInteger)
        End If
    End Function
    
    Friend Function IsDeadGatewayDetectEnabledNull() As Boolean
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746400)) Is Nothing) Then
            Return true
        Else
            Return false
        End If
    End Function
    
    Friend Function GetDeadGatewayDetectEnabled() As UInteger
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746400)) Is Nothing) Then
            Return CType(System.Convert.ToUInt32(0),UInteger)
        Else
            Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118746400)),UInteger)
        End If
    End Function
    
    Friend Function IsIpSecPermitPortsNull() As Boolean
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746458)) Is Nothing) Then
            Return true
        Else
            Return false
        End If
    End Function
    
    Friend Function GetIpSecPermitPorts() As UInteger
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746458)) Is Nothing) Then
            Return CType(System.Convert.ToUInt32(0),UInteger)
        Else
            Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118746458)),UInteger)
        End If
    End Function
    
    Friend Function IsIpSecPermitProtocolsNull() As Boolean
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746469)) Is Nothing) Then
            Return true
        Else
            Return false
        End If
    End Function
    
    Friend Function GetIpSecPermitProtocols() As UInteger
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118746469)) Is Nothing) Then
            Return CType(System.Convert.ToUInt32(0),UInteger)
        Else
            Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118746469)),UInteger)
        End If
    End Function
    
    Friend Function IsIpPortSecurityEnabledNull() As Boolean
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118745755)) Is Nothing) Then
            Return true
        Else
            Return false
        End If
    End Function
    
    ''' <summary>
    ''' Returned as ULong, like the other flag-style getters in this group; null gives 0.
    ''' </summary>
    Friend Function GetIpPortSecurityEnabled() As ULong
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118745755)) Is Nothing) Then
            Return CType(System.Convert.ToUInt64(0),ULong)
        Else
            Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118745755)),ULong)
        End If
    End Function
    
    Public Function IsIpFilterSecurityEnabledNull() As Boolean
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118745778)) Is Nothing) Then
            Return true
        Else
            Return false
        End If
    End Function
    
    Friend Function GetIpFilterSecurityEnabled() As ULong
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118745778)) Is Nothing) Then
            Return CType(System.Convert.ToUInt64(0),ULong)
        Else
            Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118745778)),ULong)
        End If
    End Function
    
    Friend Function IsIpSecPermitUdpPortsNull() As Boolean
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118745770)) Is Nothing) Then
            Return true
        Else
            Return false
        End If
    End Function
    
    Friend Function GetIpSecPermitUdpPorts() As UInteger
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118745770)) Is Nothing) Then
            Return CType(System.Convert.ToUInt32(0),UInteger)
        Else
            Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118745770)),UInteger)
        End If
    End Function
    
    ''' <summary>
    ''' No null check; Nothing passes through unchanged.
    ''' </summary>
    Friend Function GetHostLookupFile() As String
        Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118745818)),String)
    End Function
    
    Friend Function IsExpirationDateNull() As Boolean
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118745801)) Is Nothing) Then
            Return true
        Else
            Return false
        End If
    End Function
    
    ''' <summary>
    ''' Same null-to-MinValue rule and parse exceptions as the other date getters.
    ''' </summary>
    Friend Function GetExpirationDate() As DateTime
        If (Not (Me._currentObject.Item(ResourceStrings.DecodeString(118745801))) Is Nothing) Then
            Return ParseWmiDateTime(CType(Me._currentObject.Item(ResourceStrings.DecodeString(118745801)),String))
        Else
            Return DateTime.MinValue
        End If
    End Function
    
    Friend Function IsWinsEnableLmHostsLookupNull() As Boolean
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118745831)) Is Nothing) Then
            Return true
        Else
            Return false
        End If
    End Function
    
    Friend Function GetWinsEnableLmHostsLookup() As UInteger
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118745831)) Is Nothing) Then
            Return CType(System.Convert.ToUInt32(0),UInteger)
        Else
            Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118745831)),UInteger)
        End If
    End Function
    
    Friend Function IsIpEnabledNull() As Boolean
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118745617)) Is Nothing) Then
            Return true
        Else
            Return false
        End If
    End Function
    
    ''' <summary>
    ''' A null property and a stored 0 both yield 0; IsIpEnabledNull separates them.
    ''' </summary>
    Friend Function GetIpEnabled() As ULong
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118745617)) Is Nothing) Then
            Return CType(System.Convert.ToUInt64(0),ULong)
        Else
            Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118745617)),ULong)
        End If
    End Function
    
    Friend Function IsDnsEnabledForWinsResolutionNull() As Boolean
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118745602)) Is Nothing) Then
            Return true
        Else
            Return false
        End If
    End Function
    
    Friend Function GetDnsEnabledForWinsResolution() As ULong
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118745602)) Is Nothing) Then
            Return CType(System.Convert.ToUInt64(0),ULong)
        Else
            Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118745602)),ULong)
        End If
    End Function
    
    ''' <summary>
    ''' Read as a string, while the neighbouring getter under a different key is converted to ULong.
    ''' Each getter's return type is fixed independently of the others.
    ''' </summary>
    Friend Function GetWinsPrimaryServer() As String
        Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118745660)),String)
    End Function
    
    Friend Function IsWinsSecondaryServerNull() As Boolean
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118745643)) Is Nothing) Then
            Return true
        Else
            Return false
        End If
    End Function
    
    Friend Function GetWinsSecondaryServer() As ULong
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118745643)) Is Nothing) Then
            Return CType(System.Convert.ToUInt64(0),ULong)
        Else
            Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118745643)),ULong)
        End If
    End Function
    
    Friend Function IsWinsScopeIdNull() As Boolean
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118745670)) Is Nothing) Then
            Return true
        Else
            Return false
        End If
    End Function
    
    Friend Function GetWinsScopeId() As ULong
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118745670)) Is Nothing) Then
            Return CType(System.Convert.ToUInt64(0),ULong)
        Else
            Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118745670)),ULong)
        End If
    End Function
    
    Friend Function IsDomainDnsRegistrationEnabledNull() As Boolean
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118745720)) Is Nothing) Then
            Return true
        Else
            Return false
        End If
    End Function
    
    ''' <summary>
    ''' Last of the property getters; the same null-to-zero rule applies.
    ''' </summary>
    Friend Function GetDomainDnsRegistrationEnabled() As ULong
        If (Me._currentObject.Item(ResourceStrings.DecodeString(118745720)) Is Nothing) Then
            Return CType(System.Convert.ToUInt64(0),ULong)
        Else
            Return CType(Me._currentObject.Item(ResourceStrings.DecodeString(118745720)),ULong)
        End If
    End Function
    
    ''' <summary>
    ''' Cheap check first: a path whose ClassName equals GetClassName, ignoring case under the
    ''' invariant culture, passes without contacting the service. Otherwise a ManagementObject is
    ''' built from the arguments and IsMatchingClass reads its properties, which needs the instance
    ''' to be fetched. For example, a path naming the class in different letter case passes at once,
    ''' while a path with an empty ClassName falls through to the fetch.
    ''' </summary>
    Private Function TryBindObject(ByVal mgmtScope As ManagementScope, ByVal path As ManagementPath, ByVal getOptions As ObjectGetOptions) As Boolean
        If ((Not (path) Is Nothing) AndAlso (String.Compare(path.ClassName, GetClassName, True, CultureInfo.InvariantCulture) = 0)) Then
            Return True
        Else
            ' The temporary object is used only for the check; InitializeObject builds its own.
            Return IsMatchingClass(New ManagementObject(mgmtScope, path, getOptions))
        End If
    End Function
    
    ''' <summary>
    ''' Accepts the object when its class-name property equals GetClassName case-insensitively, or
    ''' when any element of a second, array-valued property does. This lets an instance of another
    ''' class through if that array lists the wrapped name. For example, with a three-element array
    ''' whose third entry matches, the loop returns True at index 2.
    ''' </summary>
    Private Function IsMatchingClass(ByVal theObject As ManagementBaseObject) As Boolean
        If ((Not (theObject) Is Nothing) AndAlso (String.Compare(CStr(theObject.Item(ResourceStrings.DecodeString(118746862))), GetClassName, True, CultureInfo.InvariantCulture) = 0)) Then
            Return True
        End If
        Dim arr As Array
        ' A null array property skips the loop, and the result is False.
        arr = CType(theObject.Item(ResourceStrings.DecodeString(118746694)), Array)
        If (Not (arr) Is Nothing) Then
            Dim i As Integer = 0
            i = 0
            Do While (i < arr.Length)
                ' Each element goes through CStr before comparing; a null element never matches.
                If (String.Compare(CStr(arr.GetValue(i)), GetClassName, True, CultureInfo.InvariantCulture) = 0) Then
                    Return True
                End If
                i = (i + 1)
            Loop
        End If
        Return False
    End Function
    
    'Helper method to convert WMI string datetime format to DateTime. 
    Public Shared Function ParseWmiDateTime(ByVal wmiDate As String) As DateTime
        'WMI datetime is of the form YYYYMMDDHHMMSS.MMMMMM(+-)OOO
        '							 01234567890123456789012345
        'The components represent Year,Month,Day,Hour,Minute,Second,
        'Microseconds, UTC offset (in minutes) respectively
        Dim minDate As DateTime = DateTime.MinValue 'default null
        ' Each field starts from DateTime.MinValue's component (year 1, month 1, day 1, midnight).
        ' A field whose text equals the decoded comparison string keeps that default instead of
        ' being parsed.
        Dim year, month, day, hour, minute, second As Integer
        Dim ticks As Long
        year = minDate.Year
        month = minDate.Month
        day = minDate.Day
        hour = minDate.Hour
        minute = minDate.Minute
        second = minDate.Second
        ticks = 0
        Dim dmtfDateTime As String = wmiDate
        Dim tempDateTime As DateTime = DateTime.MinValue
        Dim strTemp As String = String.Empty
        ' Null, empty and any length other than 25 each raise ArgumentOutOfRangeException with no
        ' message. The fixed length is what lets the fields be cut out by position.
        If (dmtfDateTime Is Nothing) Then
            Throw New ArgumentOutOfRangeException()
        End If
        If (dmtfDateTime.Length = 0) Then
            Throw New ArgumentOutOfRangeException()
        End If
        If (Not (dmtfDateTime.Length = 25)) Then
            Throw New ArgumentOutOfRangeException()
        End If
        Try
            ' Character 14, between seconds and microseconds, is never read or checked.
            strTemp = dmtfDateTime.Substring(0, 4)
            If (Not (ResourceStrings.DecodeString(118746003) = strTemp)) Then
                year = Integer.Parse(strTemp)
            End If
            strTemp = dmtfDateTime.Substring(4, 2)
            ' Month, day, hour, minute and second are compared against one decoded key. The year
            ' has its own key, and microseconds share a third key with the offset test further
            ' down.
            If (Not (ResourceStrings.DecodeString(118745988) = strTemp)) Then
                month = Integer.Parse(strTemp)
            End If
            strTemp = dmtfDateTime.Substring(6, 2)
            If (Not (ResourceStrings.DecodeString(118745988) = strTemp)) Then
                day = Integer.Parse(strTemp)
            End If
            strTemp = dmtfDateTime.Substring(8, 2)
            If (Not (ResourceStrings.DecodeString(118745988) = strTemp)) Then
                hour = Integer.Parse(strTemp)
            End If
            strTemp = dmtfDateTime.Substring(10, 2)
            If (Not (ResourceStrings.DecodeString(118745988) = strTemp)) Then
                minute = Integer.Parse(strTemp)
            End If
            strTemp = dmtfDateTime.Substring(12, 2)
            If (Not (ResourceStrings.DecodeString(118745988) = strTemp)) Then
                second = Integer.Parse(strTemp)
            End If
            strTemp = dmtfDateTime.Substring(15, 6)
            If (Not (ResourceStrings.DecodeString(118745999) = strTemp)) Then
                ' Microseconds become ticks by multiplying by 10, because one tick is 100 ns. For
                ' example, 123456 µs gives 1234560 ticks, which are added after the DateTime is
                ' built.
                ticks = (Long.Parse(strTemp) * 10)
            End If
            ' Integer.Parse accepts a leading sign, so this rejects fields such as a negative
            ' hour. Upper limits such as month 13 are not checked here; they fail in the DateTime
            ' constructor, outside the Try, with that constructor's own
            ' ArgumentOutOfRangeException.
            If ((((((((year < 0) OrElse (month < 0)) OrElse (day < 0)) OrElse (hour < 0)) OrElse (minute < 0)) OrElse (minute < 0)) OrElse (second < 0)) OrElse (ticks < 0)) Then
                Throw New ArgumentOutOfRangeException()
            End If
        Catch e1 As Exception
            Throw New ArgumentOutOfRangeException(Nothing, e1.Message)
        End Try
        ' Built with zero milliseconds; the sub-second part is added as ticks so microsecond
        ' precision survives.
        tempDateTime = New DateTime(year, month, day, hour, minute, second, 0)
        tempDateTime = tempDateTime.AddTicks(ticks)
        ' The offset is looked up for the parsed time treated as local time, so daylight saving in
        ' effect at that moment is included.
        Dim tickOffset As TimeSpan = TimeZone.CurrentTimeZone.GetUtcOffset(tempDateTime)
        Dim utcOffset, offsetToBeAdjusted As Integer
        utcOffset = 0
        offsetToBeAdjusted = 0
        ' One minute is 600000000 ticks (60 s × 10,000,000). The / operator divides as Double and
        ' CLng rounds, so a local offset of +5:30 gives 330.
        Dim dateTimeInMin As Long = CLng((tickOffset.Ticks / 600000000))
        ' When the three offset digits equal the decoded key, the time is returned as written,
        ' with no zone adjustment.
        strTemp = dmtfDateTime.Substring(22, 3)
        If (Not (strTemp = ResourceStrings.DecodeString(118745999))) Then
            ' Re-reads from the sign character so that Integer.Parse returns a signed minute
            ' count: a plus sign followed by 060 gives 60, a minus sign gives -60.
            strTemp = dmtfDateTime.Substring(21, 4)
            Try
                utcOffset = Integer.Parse(strTemp)
            Catch e1 As Exception
                Throw New ArgumentOutOfRangeException(Nothing, e1.Message)
            End Try
            ' Moves the time from the string's zone into local time. With a local offset of 120
            ' and a string offset of 60, the adjustment is 120 - 60 = 60, so one hour is added;
            ' equal offsets add nothing.
            offsetToBeAdjusted = CInt((dateTimeInMin - utcOffset))
            tempDateTime = tempDateTime.AddMinutes(CDbl(offsetToBeAdjusted))
        End If
        ' The result has DateTimeKind.Unspecified and holds local wall-clock time.
        Return tempDateTime
    End Function
    
    'Converter method from System.DateTime to builtin datetime format.
    Public Shared Function ToWmiDateTime(ByVal value As DateTime) As String
        Dim dmtfDateTime As String
        Dim tempDateTime As DateTime
        Dim microsec As Long
        Dim strMicrosec As String
        Dim utcString As String = String.Empty
        ' The offset is taken for the value's own moment, so a summer date and a winter date can
        ' produce different suffixes.
        Dim tickOffset As TimeSpan = TimeZone.CurrentTimeZone.GetUtcOffset(value)
        Dim dateTimeInMin As Long = CLng((tickOffset.Ticks / 600000000))
        ' The offset has to fit in three digits of minutes. Beyond 999 in either direction, the
        ' value is converted to UTC and a fixed decoded suffix replaces the signed offset.
        If ((System.Math.Abs(dateTimeInMin)) > 999) Then
            value = value.ToUniversalTime
            utcString = ResourceStrings.DecodeString(118746034)
        Else
            Dim tzsign As String
            ' Zero counts as non-negative, so a zone at UTC gets the positive decoded prefix
            ' followed by 000.
            If (tickOffset.Ticks >= 0) Then
                utcString = (ResourceStrings.DecodeString(118746023) _
                            + CLng((tickOffset.Ticks / 600000000)).ToString.PadLeft(3, Global.Microsoft.VisualBasic.ChrW(48)))
            Else
                ' For negative offsets, Substring(1) drops the minus sign from ToString and the
                ' decoded prefix takes its place. For example, -300 becomes 300, already three
                ' digits, and -60 becomes 60, padded to 060.
                tzsign = dateTimeInMin.ToString
                utcString = (ResourceStrings.DecodeString(118744601) _
                            + tzsign.Substring(1, (tzsign.Length - 1)).PadLeft(3, Global.Microsoft.VisualBasic.ChrW(48)))
            End If
        End If
        ' Each component is zero-padded to a fixed width so that the fields sit at the positions
        ' ParseWmiDateTime reads. For example, year 1 becomes 0001.
        dmtfDateTime = value.Year.ToString.PadLeft(4, Global.Microsoft.VisualBasic.ChrW(48))
        dmtfDateTime = (dmtfDateTime + value.Month.ToString.PadLeft(2, Global.Microsoft.VisualBasic.ChrW(48)))
        dmtfDateTime = (dmtfDateTime + value.Day.ToString.PadLeft(2, Global.Microsoft.VisualBasic.ChrW(48)))
        dmtfDateTime = (dmtfDateTime + value.Hour.ToString.PadLeft(2, Global.Microsoft.VisualBasic.ChrW(48)))
        dmtfDateTime = (dmtfDateTime + value.Minute.ToString.PadLeft(2, Global.Microsoft.VisualBasic.ChrW(48)))
        dmtfDateTime = (dmtfDateTime + value.Second.ToString.PadLeft(2, Global.Microsoft.VisualBasic.ChrW(48)))
        dmtfDateTime = (dmtfDateTime + ResourceStrings.DecodeString(118746031))
        'Construct real "DateTime" object, and create Microseconds datetime
        '   String. We have to do this to conserve the acurracy of Microseconds.
        '   Microseconds = (Samples of 100 ns) / 10
        tempDateTime = New DateTime(value.Year, value.Month, value.Day, value.Hour, value.Minute, value.Second, 0)
        ' (ticks × 1000) / 10000 equals ticks / 10, which is microseconds, computed as Double and
        ' rounded by CLng. For example, a remainder of 1234567 ticks gives 123456.7, which rounds
        ' to 123457.
        microsec = CLng((((value.Ticks - tempDateTime.Ticks) * 1000) _
                        / 10000))
        strMicrosec = microsec.ToString
        ' Only a seven-digit result exceeds six characters. That happens when a remainder of
        ' 9999996 ticks or more rounds up to 1000000, which is then cut to its first six
        ' characters.
        If (strMicrosec.Length > 6) Then
            strMicrosec = strMicrosec.Substring(0, 6)
        End If
        dmtfDateTime = (dmtfDateTime + strMicrosec.PadLeft(6, Global.Microsoft.VisualBasic.ChrW(48)))
        ' The offset text goes last, after the six microsecond digits.
        dmtfDateTime = (dmtfDateTime + utcString)
        Return dmtfDateTime
    End Function
    
    ''' <summary>
    ''' Each Has... helper returns the negation of the matching Is...Null check.
    ''' </summary>
    Private Function HasDhcpLeaseExpires() As Boolean
        If (Not (IsDhcpLeaseExpiresNull)) Then
            Return True
        Else
            Return False
        End If
    End Function
    
    Private Function HasTcpipNetbiosOption() As Boolean
        If (Not (IsTcpipNetbiosOptionNull)) Then
            Return True
        Else
            Return False
        End If
    End Function
    
    Private Function HasMtu() As Boolean
        If (Not (IsMtuNull)) Then
            Return True
        Else
            Return False
        End If
    End Function
    
    Private Function HasDhcpLeaseObtained() As Boolean
        If (Not (IsDhcpLeaseObtainedNull)) Then
            Return True
        Else
            Return False
        End If
    End Function
    
    Private Function HasInterfaceIndex() As Boolean
        If (Not (IsInterfaceIndexNull)) Then
            Return True
        Else
            Return False
        End If
    End Function
    
    Private Function HasKeepAliveInterval() As Boolean
        If (Not (IsKeepAliveIntervalNull)) Then
            Return True
        Else
            Return False
        End If
    End Function
    
    Private Function HasKeepAliveTime() As Boolean
        If (Not (IsKeepAliveTimeNull)) Then
            Return True
        Else
            Return False
        End If
    End Function
    
    Private Function HasIndex() As Boolean
        If (Not (IsIndexNull)) Then
            Return True
        Else
            Return False
        End If
    End Function
    
    Private Function HasIpConnectionMetric() As Boolean
        If (Not (IsIpConnectionMetricNull)) Then
            Return True
        Else
            Return False
        End If
    End Function
    
    Private Function HasTcpMaxDataRetransmissions() As Boolean
        If (Not (IsTcpMaxDataRetransmissionsNull)) Then
            Return True
        Else
            Return False
        End If
    End Function
    
    Private Function HasTcpMaxConnectRetransmissions() As Boolean
        If (Not (IsTcpMaxConnectRetransmissionsNull)) Then
            Return True
        Else
            Return False
        End If
    End Function
    
    Private Function HasTcpNumConnections() As Boolean
        If (Not (IsTcpNumConnectionsNull)) Then
            Return True
        Else
            Return False
        End If
    End Function
    
    Private Function HasTcpWindowSize() As Boolean
        If (Not (IsTcpWindowSizeNull)) Then
            Return True
        Else
            Return False
        End If
    End Function
    
    Private Function HasTcpUseRfc1122() As Boolean
        If (Not (IsTcpUseRfc1122Null)) Then
            Return True
        Else
            Return False
        End If
    End Function
    
    Private Function HasDefaultTimeToLive() As Boolean
        If (Not (IsDefaultTimeToLiveNull)) Then
            Return True
        Else
            Return False
        End If
    End Function
    
    Private Function HasDefaultTypeOfService() As Boolean
        If (Not (IsDefaultTypeOfServiceNull)) Then
            Return True
        Else
            Return False
        End If
    End Function
    
    Private Function HasArpUseEtherSnap() As Boolean
        If (Not (IsArpUseEtherSnapNull)) Then
            Return True
        Else
            Return False
        End If
    End Function
    
    Private Function HasGatewayCostMetric() As Boolean
        If (Not (IsGatewayCostMetricNull)) Then
            Return True
        Else
            Return False
        End If
    End Function
    
    Private Function HasArpAlwaysSourceRoute() As Boolean
        If (Not (IsArpAlwaysSourceRouteNull)) Then
            Return True
        Else
            Return False
        End If
    End Function
    
    Private Function HasDeadGatewayDetectEnabled() As Boolean
        If (Not (IsDeadGatewayDetectEnabledNull)) Then
            Return True
        Else
            Return False
        End If
    End Function
    
    Private Function HasIpSecPermitPorts() As Boolean
        If (Not (IsIpSecPermitPortsNull)) Then
            Return True
        Else
            Return False
        End If
    End Function
    
    Private Function HasIpSecPermitProtocols() As Boolean
        If (Not (IsIpSecPermitProtocolsNull)) Then
            Return True
        Else
            Return False
        End If
    End Function
    
    Private Function HasIpPortSecurityEnabled() As Boolean
        If (Not (IsIpPortSecurityEnabledNull)) Then
            Return True
        Else
            Return False
        End If
    End Function
    
    Private Function HasIpFilterSecurityEnabled() As Boolean
        If (Not (IsIpFilterSecurityEnabledNull)) Then
            Return True
        Else
            Return False
        End If
    End Function
    
    Private Function HasIpSecPermitUdpPorts() As Boolean
        If (Not (IsIpSecPermitUdpPortsNull)) Then
            Return True
        Else
            Return False
        End If
    End Function
    
    Private Function HasExpirationDate() As Boolean
        If (Not (IsExpirationDateNull)) Then
            Return True
        Else
            Return False
        End If
    End Function
    
    Private Function HasWinsEnableLmHostsLookup() As Boolean
        If (Not (IsWinsEnableLmHostsLookupNull)) Then
            Return True
        Else
            Return False
        End If
    End Function
    
    Private Function HasIpEnabled() As Boolean
        If (Not (IsIpEnabledNull)) Then
            Return True
        Else
            Return False
        End If
    End Function
    
    Private Function HasDnsEnabledForWinsResolution() As Boolean
        If (Not (IsDnsEnabledForWinsResolutionNull)) Then
            Return True
        Else
            Return False
        End If
    End Function
    
    Private Function HasWinsSecondaryServer() As Boolean
        If (Not (IsWinsSecondaryServerNull)) Then
            Return True
        Else
            Return False
        End If
    End Function
    
    Private Function HasWinsScopeId() As Boolean
        If (Not (IsWinsScopeIdNull)) Then
            Return True
        Else
            Return False
        End If
    End Function
    
    Private Function HasDomainDnsRegistrationEnabled() As Boolean
        If (Not (IsDomainDnsRegistrationEnabledNull)) Then
            Return True
        Else
            Return False
        End If
    End Function
    
    ''' <summary>
    ''' Writes the wrapped object back with ManagementObject.Put; for an instance from
    ''' CreateNewInstance, this is the call that creates it on the service. Base-object wrappers do
    ''' nothing and report nothing.
    ''' </summary>
    <System.ComponentModel.BrowsableAttribute(true)>  _
    Friend Sub Save()
        If (Not (_isFromBaseObject)) Then
            _managementObject.Put
        End If
    End Sub
    
    <System.ComponentModel.BrowsableAttribute(true)>  _
    Friend Sub SaveWithOptions(ByVal putOptions As PutOptions)
        If (Not (_isFromBaseObject)) Then
            _managementObject.Put(putOptions)
        End If
    End Sub
    
    ''' <summary>
    ''' Runs first in every constructor. It does not clear the object fields; each constructor
    ''' assigns those itself.
    ''' </summary>
    Private Sub ResetState()
        Me._isNewObject = true
        Me._isFromBaseObject = false
    End Sub
    
    ''' <summary>
    ''' Concatenates two decoded leading parts, then keyValue between two copies of one decoded
    ''' delimiter. keyValue is inserted without escaping, and Nothing adds nothing.
    ''' </summary>
    Private Shared Function BuildObjectPath(ByVal keyValue As String) As String
        Dim strPath As String = ResourceStrings.DecodeString(118746071)
        strPath = (strPath & (ResourceStrings.DecodeString(118746100) & (ResourceStrings.DecodeString(118744124) & (keyValue & ResourceStrings.DecodeString(118744124)))))
        Return strPath
    End Function
    
    ''' <summary>
    ''' Validation happens before the real object is created, so an ArgumentException leaves only
    ''' the flags ResetState set. A Nothing path skips validation and gives an object with no path.
    ''' </summary>
    Private Sub InitializeObject(ByVal mgmtScope As ManagementScope, ByVal path As ManagementPath, ByVal getOptions As ObjectGetOptions)
        Me.ResetState
        If ((Not (path) Is Nothing)  _
                    AndAlso (Me.TryBindObject(mgmtScope, path, getOptions) = false)) Then
            Throw New ArgumentException(ResourceStrings.DecodeString(118747052))
        End If
        ' A new ManagementObject is built from the same arguments; the temporary object
        ' TryBindObject may have created is not reused.
        Me._managementObject = New ManagementObject(mgmtScope, path, getOptions)
        ' PropertyHolder keeps a reference to the same object the getters read.
        Me._propertyHolder = New PropertyHolder(Me._managementObject)
        Me._currentObject = Me._managementObject
    End Sub
    
    ''' <summary>
    ''' GetAll, GetWhere, GetSelected and GetWhereSelected all go through QueryInstances with
    ''' Nothing for whatever they omit. A Nothing condition means no filter, and a Nothing list
    ''' selects every property.
    ''' </summary>
    Friend Shared Function GetAll() As ManagementObjectWrapperCollection
        Return QueryInstances(CType(Nothing,ManagementScope), CType(Nothing,String), CType(Nothing,String()))
    End Function
    
    Friend Shared Function GetWhere(ByVal condition As String) As ManagementObjectWrapperCollection
        Return QueryInstances(CType(Nothing,ManagementScope), condition, CType(Nothing,String()))
    End Function
    
    Friend Shared Function GetSelected(ByVal selectedProperties() As String) As ManagementObjectWrapperCollection
        Return QueryInstances(CType(Nothing,ManagementScope), CType(Nothing,String), selectedProperties)
    End Function
    
    Friend Shared Function GetWhereSelected(ByVal condition As String, ByVal selectedProperties() As String) As ManagementObjectWrapperCollection
        Return QueryInstances(CType(Nothing,ManagementScope), condition, selectedProperties)
    End Function
    
    ''' <summary>
    ''' Unlike the query overloads, this enumerates with ManagementClass.GetInstances and accepts
    ''' caller options. Caller-supplied options are used as given, without forcing EnsureLocatable.
    ''' </summary>
    Friend Shared Function GetAllInScope(ByVal mgmtScope As ManagementScope, ByVal enumOptions As EnumerationOptions) As ManagementObjectWrapperCollection
        ' Scope order: the argument, then _defaultScope, then a new scope on the decoded
        ' namespace. The new scope is not stored, so each such call builds another.
        If (mgmtScope Is Nothing) Then
            If (_defaultScope Is Nothing) Then
                mgmtScope = New ManagementScope
                mgmtScope.Path.NamespacePath = ResourceStrings.DecodeString(118747009)
            Else
                mgmtScope = _defaultScope
            End If
        End If
        Dim cls As New ManagementPath
        ' The class path takes the decoded class name and namespace directly, not the shared
        ' fields.
        cls.ClassName = ResourceStrings.DecodeString(118747056)
        cls.NamespacePath = ResourceStrings.DecodeString(118747009)
        Dim singleton As New ManagementClass(mgmtScope, cls, CType(Nothing,ObjectGetOptions))
        If (enumOptions Is Nothing) Then
            enumOptions = New EnumerationOptions()
            ' EnsureLocatable asks the library to return enough identifying data for each result
            ' to be located again, which the later Put, Delete and InvokeMethod calls on those
            ' objects rely on.
            enumOptions.EnsureLocatable = true
        End If
        ' ManagementObjectWrapperCollection receives the library's result collection as is.
        Return New ManagementObjectWrapperCollection(singleton.GetInstances(enumOptions))
    End Function
    
    Friend Shared Function GetWhereInScope(ByVal mgmtScope As ManagementScope, ByVal condition As String) As ManagementObjectWrapperCollection
        ' A thin overload; the scope fallback happens inside QueryInstances.
        Return QueryInstances(mgmtScope, condition, CType(Nothing,String()))
    End Function
    
    Friend Shared Function GetSelectedInScope(ByVal mgmtScope As ManagementScope, ByVal selectedProperties() As String) As ManagementObjectWrapperCollection
        Return QueryInstances(mgmtScope, CType(Nothing,String), selectedProperties)
    End Function
    
    ''' <summary>
    ''' Builds a SelectQuery for the decoded class name, with condition as the filter text and
    ''' selectedProperties as the column list. The condition string is passed through as query text.
    ''' </summary>
    Friend Shared Function QueryInstances(ByVal mgmtScope As ManagementScope, ByVal condition As String, ByVal selectedProperties() As String) As ManagementObjectWrapperCollection
        If (mgmtScope Is Nothing) Then
            If (_defaultScope Is Nothing) Then
                mgmtScope = New ManagementScope
                mgmtScope.Path.NamespacePath = ResourceStrings.DecodeString(118747009)
            Else
                mgmtScope = _defaultScope
            End If
        End If
        ' The scope has been settled by this point, so it is never Nothing when passed to the
        ' searcher.
        Dim objs As New ManagementObjectSearcher(mgmtScope, New SelectQuery(ResourceStrings.DecodeString(118747056), condition, selectedProperties))
        Dim enumOptions As New EnumerationOptions
        enumOptions.EnsureLocatable = true
        ' The searcher's options are replaced by this fresh object, so every other option takes
        ' the EnumerationOptions default.
        objs.Options = enumOptions
        Return New ManagementObjectWrapperCollection(objs.Get)
    End Function
    
    <System.ComponentModel.BrowsableAttribute(true)>  _
    Friend Shared Function CreateNewInstance() As ManagementObjectWrapper
        Dim tmpPath As ManagementPath
        Dim tmpScope As ManagementScope = Nothing
        If (_defaultScope Is Nothing) Then
            tmpScope = New ManagementScope
            tmpScope.Path.NamespacePath = _defaultNamespace
        Else
            tmpScope = _defaultScope
        End If
        ' Uses the shared field values here, while the query methods decode the same keys
        ' directly.
        tmpPath = New ManagementPath(_wmiClassName)
        Dim tmpMgmtClass As New ManagementClass(tmpScope, tmpPath, CType(Nothing,ObjectGetOptions))
        ' CreateInstance returns a ManagementObject, so the ManagementObject constructor runs and
        ' _isFromBaseObject stays False, which keeps Save usable.
        Return New ManagementObjectWrapper(tmpMgmtClass.CreateInstance)
    End Function
    
    <System.ComponentModel.BrowsableAttribute(true)>  _
    Friend Sub Delete()
        If (Not (_isFromBaseObject)) Then
            Me._managementObject.Delete
        End If
    End Sub
    
    ''' <summary>
    ''' Invokes an instance method with no input parameters and converts the status output under a
    ''' decoded key to UInteger. Base-object wrappers get 0 without any call, which looks the same
    ''' as a zero status from the service.
    ''' </summary>
    Friend Function RenewLease() As UInteger
        If (Me._isFromBaseObject = false) Then
            Dim inParams As ManagementBaseObject = CType(Nothing,ManagementBaseObject)
            Dim outParams As ManagementBaseObject = Me._managementObject.InvokeMethod(ResourceStrings.DecodeString(118746085), inParams, CType(Nothing,InvokeMethodOptions))
            ' The same status key is read by every method-invoking member below.
            Return System.Convert.ToUInt32(outParams.Properties(ResourceStrings.DecodeString(118745872)).Value)
        Else
            Return System.Convert.ToUInt32(0)
        End If
    End Function
    
    ''' <summary>
    ''' Shared member: it binds the class itself through _defaultScope, which may be Nothing, and
    ''' invokes a class method with three inputs. The first input uses the same decoded key as the
    ''' property GetDescription reads. resultId receives the output whose key GetGatewayCostMetric
    ''' reads, and the return value is the common status output.
    ''' </summary>
    Friend Shared Function EnableStaticAddresses(ByVal firstValue As String, ByVal secondValue As String, ByVal settings As System.Management.ManagementBaseObject, ByRef resultId As UInteger) As UInteger
        Dim haveValidDcomContext As Boolean = True
        If haveValidDcomContext Then
            Dim classObj As ManagementClass
            Dim restorePrivilege As Boolean
            Dim inParams As System.Management.ManagementBaseObject = Nothing
            Dim bindPath As New System.Management.ManagementPath(_wmiClassName)
            classObj = New System.Management.ManagementClass(_defaultScope, bindPath, Nothing)
            ' EnablePrivileges is saved, forced on for the call and restored afterwards. The
            ' restore runs only if InvokeMethod and the output reads complete without throwing.
            restorePrivilege = classObj.Scope.Options.EnablePrivileges
            classObj.Scope.Options.EnablePrivileges = True
            ' GetMethodParameters supplies the method's input object so the three named inputs can
            ' be filled in.
            inParams = classObj.GetMethodParameters(ResourceStrings.DecodeString(118745858))
            inParams.Item(ResourceStrings.DecodeString(118747133)) = firstValue
            inParams.Item(ResourceStrings.DecodeString(118745905)) = secondValue
            ' settings is stored as an object-valued input.
            inParams.Item(ResourceStrings.DecodeString(118745902)) = settings
            Dim outParams As System.Management.ManagementBaseObject = classObj.InvokeMethod(ResourceStrings.DecodeString(118745858), inParams, Nothing)
            ' resultId is written before the status is read, so both ByRef and return values come
            ' from one output object.
            resultId = System.Convert.ToUInt32(outParams.Properties(ResourceStrings.DecodeString(118746397)).Value)
            classObj.Scope.Options.EnablePrivileges = restorePrivilege
            Return System.Convert.ToUInt32(outParams.Properties(ResourceStrings.DecodeString(118745872)).Value)
        Else
            resultId = System.Convert.ToUInt32(0)
            Return System.Convert.ToUInt32(0)
        End If
    End Function
    
    ''' <summary>
    ''' Uses the same save, force, restore privilege pattern. The method takes no inputs, so
    ''' inParams stays Nothing. The two string outputs come back through the ByRef arguments via
    ''' Convert.ToString, which turns a null output into an empty string.
    ''' </summary>
    Friend Function GetDnsNames(ByRef hostName As String, ByRef domainName As String) As UInteger
        If (Not (_isFromBaseObject)) Then
            Dim inParams As System.Management.ManagementBaseObject = Nothing
            Dim restorePrivilege As Boolean
            restorePrivilege = _managementObject.Scope.Options.EnablePrivileges
            _managementObject.Scope.Options.EnablePrivileges = True
            Dim outParams As System.Management.ManagementBaseObject = _managementObject.InvokeMethod(ResourceStrings.DecodeString(118745934), inParams, Nothing)
            hostName = System.Convert.ToString(outParams.Properties(ResourceStrings.DecodeString(118745983)).Value)
            domainName = System.Convert.ToString(outParams.Properties(ResourceStrings.DecodeString(118745954)).Value)
            _managementObject.Scope.Options.EnablePrivileges = restorePrivilege
            Return System.Convert.ToUInt32(outParams.Properties(ResourceStrings.DecodeString(118745872)).Value)
        Else
            ' Base-object wrappers set both outputs to Nothing rather than empty strings, and
            ' return 0.
            hostName = Nothing
            domainName = Nothing
            Return System.Convert.ToUInt32(0)
        End If
    End Function
    
    ''' <summary>
    ''' Same shape as GetDnsNames, with one string output; a null server output becomes an empty
    ''' string.
    ''' </summary>
    Friend Function GetDhcpServerName(ByRef serverName As String) As UInteger
        If (Not (_isFromBaseObject)) Then
            Dim inParams As System.Management.ManagementBaseObject = Nothing
            Dim restorePrivilege As Boolean
            restorePrivilege = _managementObject.Scope.Options.EnablePrivileges
            _managementObject.Scope.Options.EnablePrivileges = True
            Dim outParams As System.Management.ManagementBaseObject = _managementObject.InvokeMethod(ResourceStrings.DecodeString(118745239), inParams, Nothing)
            serverName = System.Convert.ToString(outParams.Properties(ResourceStrings.DecodeString(118745217)).Value)
            _managementObject.Scope.Options.EnablePrivileges = restorePrivilege
            Return System.Convert.ToUInt32(outParams.Properties(ResourceStrings.DecodeString(118745872)).Value)
        Else
            ' For base-object wrappers, serverName is Nothing and the result is 0, with no call
            ' made.
            serverName = Nothing
            Return System.Convert.ToUInt32(0)
        End If
    End Function
    
    ''' <summary>
    ''' Fills one input under the same decoded key the DefaultTypeOfService getter reads, then
    ''' invokes and returns the status output. Privileges follow the same save and restore pattern.
    ''' </summary>
    Friend Function SetDefaultTypeOfService(ByVal serviceType As Integer) As UInteger
        If (Not (_isFromBaseObject)) Then
            Dim inParams As System.Management.ManagementBaseObject = Nothing
            Dim restorePrivilege As Boolean
            restorePrivilege = _managementObject.Scope.Options.EnablePrivileges
            _managementObject.Scope.Options.EnablePrivileges = True
            inParams = _managementObject.GetMethodParameters(ResourceStrings.DecodeString(118745227))
            inParams.Item(ResourceStrings.DecodeString(118746615)) = serviceType
            Dim outParams As System.Management.ManagementBaseObject = _managementObject.InvokeMethod(ResourceStrings.DecodeString(118745227), inParams, Nothing)
            _managementObject.Scope.Options.EnablePrivileges = restorePrivilege
            Return System.Convert.ToUInt32(outParams.Properties(ResourceStrings.DecodeString(118745872)).Value)
        Else
            Return System.Convert.ToUInt32(0)
        End If
    End Function
    
    ''' <summary>
    ''' Unlike SetDefaultTypeOfService, the input key filled here differs from the key
    ''' GetGatewayCostMetric reads.
    ''' </summary>
    Friend Function SetGatewayCostMetric(ByVal metric As UInteger) As UInteger
        If (Not (_isFromBaseObject)) Then
            Dim inParams As System.Management.ManagementBaseObject = Nothing
            Dim restorePrivilege As Boolean
            restorePrivilege = _managementObject.Scope.Options.EnablePrivileges
            _managementObject.Scope.Options.EnablePrivileges = True
            inParams = _managementObject.GetMethodParameters(ResourceStrings.DecodeString(118745253))
            inParams.Item(ResourceStrings.DecodeString(118745301)) = metric
            Dim outParams As System.Management.ManagementBaseObject = _managementObject.InvokeMethod(ResourceStrings.DecodeString(118745253), inParams, Nothing)
            _managementObject.Scope.Options.EnablePrivileges = restorePrivilege
            Return System.Convert.ToUInt32(outParams.Properties(ResourceStrings.DecodeString(118745872)).Value)
        Else
            Return System.Convert.ToUInt32(0)
        End If
    End Function
    
    ''' <summary>
    ''' Forwards every TypeConverter call to the converter TypeDescriptor returns for the wrapped
    ''' type. Only ConvertTo is changed, so that values whose property should not be serialized show
    ''' as empty text or a decoded string.
    ''' </summary>
    Friend NotInheritable Class DelegatingTypeConverter
        Inherits System.ComponentModel.TypeConverter
        
        Private _innerConverter As System.ComponentModel.TypeConverter
        Private _wrappedType As System.Type
        
        Friend Sub New(ByVal inType As System.Type)
            MyBase.New
            ' The inner converter is captured once here; type registrations made with
            ' TypeDescriptor later do not reach an existing instance.
            _innerConverter = System.ComponentModel.TypeDescriptor.GetConverter(inType)
            _wrappedType = inType
        End Sub
        
        Public Overrides Function CanConvertFrom(ByVal context As ITypeDescriptorContext, ByVal srcType As System.Type) As Boolean
            Return _innerConverter.CanConvertFrom(context, srcType)
        End Function
        
        Public Overrides Function CanConvertTo(ByVal context As ITypeDescriptorContext, ByVal destinationType As System.Type) As Boolean
            Return _innerConverter.CanConvertTo(context, destinationType)
        End Function
        
        Public Overrides Function ConvertFrom(ByVal context As ITypeDescriptorContext, ByVal culture As Globalization.CultureInfo, ByVal value As Object) As Object
            Return _innerConverter.ConvertFrom(context, culture, value)
        End Function
        
        Public Overrides Function CreateInstance(ByVal context As ITypeDescriptorContext, ByVal dictionary As IDictionary) As Object
            Return _innerConverter.CreateInstance(context, dictionary)
        End Function
        
        Public Overrides Function GetCreateInstanceSupported(ByVal context As ITypeDescriptorContext) As Boolean
            Return _innerConverter.GetCreateInstanceSupported(context)
        End Function
        
        Public Overrides Function GetProperties(ByVal context As ITypeDescriptorContext, ByVal value As Object, ByVal attributeVar() As System.Attribute) As PropertyDescriptorCollection
            Return _innerConverter.GetProperties(context, value, attributeVar)
        End Function
        
        Public Overrides Function GetPropertiesSupported(ByVal context As ITypeDescriptorContext) As Boolean
            Return _innerConverter.GetPropertiesSupported(context)
        End Function
        
        Public Overrides Function GetStandardValues(ByVal context As ITypeDescriptorContext) As TypeConverter.StandardValuesCollection
            Return _innerConverter.GetStandardValues(context)
        End Function
        
        Public Overrides Function GetStandardValuesExclusive(ByVal context As ITypeDescriptorContext) As Boolean
            Return _innerConverter.GetStandardValuesExclusive(context)
        End Function
        
        Public Overrides Function GetStandardValuesSupported(ByVal context As ITypeDescriptorContext) As Boolean
            Return _innerConverter.GetStandardValuesSupported(context)
        End Function
        
        Public Overrides Function ConvertTo(ByVal context As ITypeDescriptorContext, ByVal culture As Globalization.CultureInfo, ByVal value As Object, ByVal destinationType As System.Type) As Object
            ' Enum branch: a value already of the destination type is returned unchanged. A value
            ' equal to Nothing on a property that should not be serialized becomes a decoded
            ' string instead of the enum's text.
            If (_wrappedType.BaseType Is GetType(System.Enum)) Then
                If (value.GetType Is destinationType) Then
                    Return value
                End If
                If (value = Nothing) Then
                    ' A Nothing context skips this test and falls through to the inner converter.
                    If ((Not (context) Is Nothing) _
                                AndAlso (Not context.PropertyDescriptor.ShouldSerializeValue(context.Instance))) Then
                        Return ResourceStrings.DecodeString(118746818)
                    End If
                End If
                Return _innerConverter.ConvertTo(context, culture, value, destinationType)
            End If
            ' Boolean's BaseType is ValueType, so the second test holds whenever the first does.
            If ((_wrappedType Is GetType(System.Boolean)) _
                        AndAlso (_wrappedType.BaseType Is GetType(System.ValueType))) Then
                If (value = Nothing) Then
                    If ((Not (context) Is Nothing) _
                                AndAlso (Not context.PropertyDescriptor.ShouldSerializeValue(context.Instance))) Then
                        Return String.Empty
                    End If
                End If
                Return _innerConverter.ConvertTo(context, culture, value, destinationType)
            End If
            ' All other types: when the descriptor says the value should not be serialized, any
            ' value, not only one equal to Nothing, is shown as an empty string.
            If ((Not (context) Is Nothing) _
                        AndAlso (Not context.PropertyDescriptor.ShouldSerializeValue(context.Instance))) Then
                Return String.Empty
            End If
            ' Reached when there is no context or when the property should be serialized;
            ' conversion is fully delegated.
            Return _innerConverter.ConvertTo(context, culture, value, destinationType)
        End Function
    End Class
    
    ''' <summary>
    ''' ExpandableObjectConverter lets designers and property grids expand an instance into its
    ''' properties. As shown, the class only holds a reference to the wrapped object.
    ''' </summary>
    <System.ComponentModel.TypeConverterAttribute(GetType(ExpandableObjectConverter))>  _
    Public NotInheritable Class PropertyHolder
        
        Private _wrappedObject As System.Management.ManagementBaseObject
        
        ''' <summary>
        ''' Takes whichever object the constructor set as _currentObject, so it sees the same data
        ''' as the getters.
        ''' </summary>
        Public Sub New(ByVal theObject As System.Management.ManagementBaseObject)
            MyBase.New
            _wrappedObject = theObject
        End Sub
        
    End Class
    
End Class
