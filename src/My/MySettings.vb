Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "14.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        ''' <summary>
        ''' Synchronized flags this same instance as synchronized and hands it back, so the cast to
        ''' MySettings holds. From then on every indexer read and write below takes a lock. One
        ''' shared instance backs all callers and is built once, when the type is first used.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    ''' <summary>
    ''' Set once the Shutdown handler is attached. It guards against attaching it twice, which would
    ''' make Save run twice on exit.
    ''' </summary>
    Private Shared addedHandler As Boolean

    ''' <summary>
    ''' Private lock used only for the one-time handler registration, kept apart from the settings
    ''' lock taken by the indexer.
    ''' </summary>
    Private Shared addedHandlerLockObject As New Object

    ''' <summary>
    ''' The Shutdown event calls this once, when the Windows Forms application framework ends
    ''' normally. A session that ends some other way never reaches it, so changes made in memory
    ''' during that session are not written.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        ' Saving on exit depends on the project's SaveMySettingsOnExit switch. When it is off,
        ' values set through the properties below last only for the current run unless some other
        ' code calls Save.
        If My.Application.SaveMySettingsOnExit Then
            ' Only user-scoped settings are written, and they go to the per-user user.config file.
            ' Every property in this class is user-scoped, so all of them are persisted here.
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        ''' <summary>
        ''' This is the single entry point to the shared instance. The first read also wires up
        ''' auto-save, so registration waits for first use instead of happening at type load.
        ''' </summary>
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               ' The unlocked check lets every later read return without taking the lock once the
               ' handler is in place.
               If Not addedHandler Then
                    ' Only callers that still find addedHandler False reach this lock, so
                    ' contention is limited to the first reads of Default. Once the flag is set,
                    ' later reads pass the outer test and return after one Boolean check.
                    SyncLock addedHandlerLockObject
                        ' The check is repeated inside the lock because two threads can both pass
                        ' the outer test before either sets the flag. Without this second check,
                        ' both would add the handler and settings would be saved twice at
                        ' shutdown.
                        If Not addedHandler Then
                            ' The handler must be attached before the flag is set. If the order
                            ' were reversed, a concurrent reader could skip registration before
                            ' the handler exists.
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            ' Nothing in this class sets the flag back to False or removes the
                            ' handler. The inner block therefore runs at most once, and the
                            ' registration lasts for the life of the application.
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                ' Every caller gets the same object, so a value set in one form is visible at once
                ' to any other code that reads through Default.
                Return defaultInstance
            End Get
        End Property
        
        ''' <summary>
        ''' Each property maps to the indexer key with the same text. The key string in the getter
        ''' and setter must match the property name exactly. A mismatch throws
        ''' SettingsPropertyNotFoundException at run time, not at compile time. Renaming a property
        ''' also renames its key in user.config, so a value saved under the old name is no longer
        ''' read and the property falls back to its default.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SerialPort() As String
            Get
                ' The indexer returns Object, and CType turns it back into the declared type. For
                ' a String setting with an empty default, a user who never set it gets that
                ' default.
                Return CType(Me("SerialPort"),String)
            End Get
            Set
                ' Assigning only changes the in-memory value and raises the base class's
                ' SettingChanging and PropertyChanged notifications. Nothing reaches disk until
                ' Save runs, either at shutdown or by an explicit call.
                Me("SerialPort") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Default 38400 applies until a user value is saved. The property accepts any Integer, and
        ''' nothing here limits it to rates a port supports.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("38400")>  _
        Public Property BaudRate() As Integer
            Get
                ' Integer settings are unboxed here. A stored value that cannot be read as an
                ' Integer fails when settings are loaded, not at this cast.
                Return CType(Me("BaudRate"),Integer)
            End Get
            Set
                ' The boxed Integer replaces the in-memory value at once. When Save runs it is
                ' written to user.config as text, and the next load converts that text back to
                ' Integer, for example "9600" to 9600.
                Me("BaudRate") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Default 1000. The setter places no bound on it, so zero or negative values pass through
        ''' unchanged.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1000")>  _
        Public Property Timeout() As Integer
            Get
                ' Until a saved value exists this returns 1000, converted from the attribute text
                ' "1000" when settings are first loaded. Nothing here fixes a unit, so callers
                ' decide what the number measures.
                Return CType(Me("Timeout"),Integer)
            End Get
            Set
                ' A handler on the base class's SettingChanging event sees the new value first and
                ' can set Cancel. In that case the assignment is dropped, the old value stays and
                ' no PropertyChanged is raised.
                Me("Timeout") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Held as text so that leading zeros survive. Converting it to a number would turn "0123"
        ''' into 123.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property PIN() As String
            Get
                ' A PIN that was never set reads back as the empty default, so callers that need a
                ' value must test for an empty string before using it. No length or character rule
                ' is enforced here.
                Return CType(Me("PIN"),String)
            End Get
            Set
                ' Nothing is passed through unchanged, so within the session a later read can
                ' return Nothing rather than an empty string. String.IsNullOrEmpty covers both
                ' cases.
                Me("PIN") = value
            End Set
        End Property
        
        ''' <summary>
        ''' CSD is a free-text user setting with an empty default. Reading it before any value was
        ''' saved or assigned returns the empty string from the attribute.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property CSD() As String
            Get
                ' The first read of this or any other setting makes the provider load the stored
                ' values for the whole class in one step. Later reads are served from memory.
                Return CType(Me("CSD"),String)
            End Get
            Set
                Me("CSD") = value
            End Set
        End Property
        
        ''' <summary>
        ''' NUM has an empty default, like CSD and OTL. An empty value and a missing user entry read
        ''' the same, so callers cannot tell "cleared" from "never set" by the value alone.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property NUM() As String
            Get
                Return CType(Me("NUM"),String)
            End Get
            Set
                ' Save writes every setting of the class together. Saving after changing NUM
                ' therefore also writes any other pending changes made elsewhere in the program.
                Me("NUM") = value
            End Set
        End Property
        
        ''' <summary>
        ''' OTL is a text setting with an empty default. Reset on the base class returns it to ""
        ''' along with every other setting, because Reset acts on the whole class rather than on one
        ''' key.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property OTL() As String
            Get
                Return CType(Me("OTL"),String)
            End Get
            Set
                Me("OTL") = value
            End Set
        End Property
        
        ''' <summary>
        ''' ACK is a String with an empty default. In user.config its value is kept as a setting
        ''' element named "ACK" with serializeAs="String", holding the text in a value element.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ACK() As String
            Get
                Return CType(Me("ACK"),String)
            End Get
            Set
                ' PropertyChanged fires with the name "ACK" after each accepted assignment, even
                ' when the new text equals the old. A control bound to this property refreshes
                ' without extra code.
                Me("ACK") = value
            End Set
        End Property
        
        ''' <summary>
        ''' UDX is the one Integer among the modem parameters near it, with default 200. Its range
        ''' is not checked here.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("200")>  _
        Public Property UDX() As Integer
            Get
                ' Returns 200 until a different value is stored. The attribute text "200" is
                ' converted to Integer at load, so changing the default means editing that string
                ' literal.
                Return CType(Me("UDX"),Integer)
            End Get
            Set
                ' Because Default is one shared object, two forms that set UDX in turn leave the
                ' last value written. That value is the one Save persists.
                Me("UDX") = value
            End Set
        End Property
        
        ''' <summary>
        ''' First of 32 slots, SMS01 to SMS32. The two-digit suffix lets a slot be reached through
        ''' the indexer by building the key, for example slot 7 becomes "SMS" &amp; 7.ToString("00")
        ''' = "SMS07". A key built without the leading zero, such as "SMS7", names no setting and
        ''' throws.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SMS01() As String
            Get
                ' A loop over the group with a one-based counter n reads this slot when n = 1,
                ' because 1.ToString("00") gives "01" and the built key is "SMS01".
                Return CType(Me("SMS01"),String)
            End Get
            Set
                ' Setting SMS01 does not change totalMensagens. Any count of filled slots has to
                ' be kept up to date by the calling code.
                Me("SMS01") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each numbered slot is an independent setting. Clearing or changing one never shifts the
        ''' contents of the others.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SMS02() As String
            Get
                ' An element at zero-based index 1 maps here, because 1 + 1 = 2 gives "SMS02".
                ' Code that copies an array into the slots must add one before formatting the
                ' suffix.
                Return CType(Me("SMS02"),String)
            End Get
            Set
                ' A write replaces the whole text of the slot. There is no append, so texts must
                ' be combined before they are assigned.
                Me("SMS02") = value
            End Set
        End Property
        
        ''' <summary>
        ''' This is slot 3 of 32, built as "SMS" &amp; 3.ToString("00") = "SMS03". It reads as the
        ''' empty default until a value is assigned and saved.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SMS03() As String
            Get
                Return CType(Me("SMS03"),String)
            End Get
            Set
                Me("SMS03") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 3 lands here: 3 + 1 = 4, formatted as "04", gives the key
        ''' "SMS04".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SMS04() As String
            Get
                Return CType(Me("SMS04"),String)
            End Get
            Set
                Me("SMS04") = value
            End Set
        End Property
        
        ''' <summary>
        ''' SMS05 is read and written through the same locked indexer as every other setting. A
        ''' read-modify-write on its text, such as appending, spans two calls and is not atomic.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SMS05() As String
            Get
                Return CType(Me("SMS05"),String)
            End Get
            Set
                Me("SMS05") = value
            End Set
        End Property
        
        ''' <summary>
        ''' "SMS" &amp; 6.ToString("00") = "SMS06". Without the format string, 6.ToString() gives
        ''' "6", and the key "SMS6" names no setting.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SMS06() As String
            Get
                Return CType(Me("SMS06"),String)
            End Get
            Set
                Me("SMS06") = value
            End Set
        End Property
        
        ''' <summary>
        ''' A slot is cleared by assigning an empty string. The value then matches the default and
        ''' reads the same as a slot that was never used.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SMS07() As String
            Get
                Return CType(Me("SMS07"),String)
            End Get
            Set
                Me("SMS07") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Slot 8 is the last number that also exists in the PER and TEL groups. A loop up to 8
        ''' across SMS, PER and TEL stays within declared keys, while 9 works only for SMS, SLG,
        ''' SDG, ELG and EDG.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SMS08() As String
            Get
                Return CType(Me("SMS08"),String)
            End Get
            Set
                Me("SMS08") = value
            End Set
        End Property
        
        ''' <summary>
        ''' SMS09 is the last slot whose key depends on the leading zero: 9.ToString("00") = "09".
        ''' From slot 10 on, the format adds nothing.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SMS09() As String
            Get
                Return CType(Me("SMS09"),String)
            End Get
            Set
                Me("SMS09") = value
            End Set
        End Property
        
        ''' <summary>
        ''' 10.ToString("00") = "10", so the key is "SMS10". The format string only matters for the
        ''' numbers 1 to 9.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SMS10() As String
            Get
                Return CType(Me("SMS10"),String)
            End Get
            Set
                Me("SMS10") = value
            End Set
        End Property
        
        ''' <summary>
        ''' A SettingChanging handler receives SettingName "SMS11" and the proposed text as
        ''' NewValue. It can cancel the change before the slot is updated.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SMS11() As String
            Get
                Return CType(Me("SMS11"),String)
            End Get
            Set
                Me("SMS11") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 11 maps here, because 11 + 1 = 12 builds "SMS12".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SMS12() As String
            Get
                Return CType(Me("SMS12"),String)
            End Get
            Set
                Me("SMS12") = value
            End Set
        End Property
        
        ''' <summary>
        ''' If this slot is the first setting read, that read triggers the provider to load all
        ''' stored values for the class. The cost is paid on that first access.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SMS13() As String
            Get
                Return CType(Me("SMS13"),String)
            End Get
            Set
                Me("SMS13") = value
            End Set
        End Property
        
        ''' <summary>
        ''' SMS14 holds text of any length. Nothing here truncates, trims or validates the value
        ''' before it is stored.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SMS14() As String
            Get
                Return CType(Me("SMS14"),String)
            End Get
            Set
                Me("SMS14") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 14 maps here, because 14 + 1 = 15 builds "SMS15".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SMS15() As String
            Get
                Return CType(Me("SMS15"),String)
            End Get
            Set
                Me("SMS15") = value
            End Set
        End Property
        
        ''' <summary>
        ''' The default comes from an empty DefaultSettingValue. Changing that attribute affects
        ''' only users who have no saved value for SMS16.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SMS16() As String
            Get
                Return CType(Me("SMS16"),String)
            End Get
            Set
                Me("SMS16") = value
            End Set
        End Property
        
        ''' <summary>
        ''' "SMS" &amp; 17.ToString("00") = "SMS17". The key text equals the property name, so
        ''' reflection over the properties and key building reach the same value.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SMS17() As String
            Get
                Return CType(Me("SMS17"),String)
            End Get
            Set
                Me("SMS17") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reload on the base class discards an unsaved assignment to this slot and rereads the
        ''' stored value, or "" if none was saved.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SMS18() As String
            Get
                Return CType(Me("SMS18"),String)
            End Get
            Set
                Me("SMS18") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 18 maps here: 18 + 1 = 19 gives the key "SMS19".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SMS19() As String
            Get
                Return CType(Me("SMS19"),String)
            End Get
            Set
                Me("SMS19") = value
            End Set
        End Property
        
        ''' <summary>
        ''' PropertyChanged is raised with the name "SMS20" after each accepted assignment, even
        ''' when the new text equals the old one.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SMS20() As String
            Get
                Return CType(Me("SMS20"),String)
            End Get
            Set
                Me("SMS20") = value
            End Set
        End Property
        
        ''' <summary>
        ''' "SMS" &amp; 21.ToString("00") = "SMS21". A counter that goes past 32 builds keys that
        ''' are not declared, so the bound belongs in the calling loop.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SMS21() As String
            Get
                Return CType(Me("SMS21"),String)
            End Get
            Set
                Me("SMS21") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Save stores every setting in one operation. Saving after editing SMS22 also writes any
        ''' unsaved edits to other slots.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SMS22() As String
            Get
                Return CType(Me("SMS22"),String)
            End Get
            Set
                Me("SMS22") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 22 maps here: 22 + 1 = 23 gives the key "SMS23".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SMS23() As String
            Get
                Return CType(Me("SMS23"),String)
            End Get
            Set
                Me("SMS23") = value
            End Set
        End Property
        
        ''' <summary>
        ''' A negative index formats with a sign, for example (-24).ToString("00") = "-24", and
        ''' "SMS-24" names no setting. Indexes must stay between 1 and 32.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SMS24() As String
            Get
                Return CType(Me("SMS24"),String)
            End Get
            Set
                Me("SMS24") = value
            End Set
        End Property
        
        ''' <summary>
        ''' The value survives a restart only after Save has run. Before that, it exists just in the
        ''' shared in-memory instance.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SMS25() As String
            Get
                Return CType(Me("SMS25"),String)
            End Get
            Set
                Me("SMS25") = value
            End Set
        End Property
        
        ''' <summary>
        ''' "SMS" &amp; 26.ToString("00") = "SMS26". Each slot is its own key, so writing here
        ''' leaves SMS25 and SMS27 as they were.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SMS26() As String
            Get
                Return CType(Me("SMS26"),String)
            End Get
            Set
                Me("SMS26") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 26 maps here: 26 + 1 = 27 gives the key "SMS27".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SMS27() As String
            Get
                Return CType(Me("SMS27"),String)
            End Get
            Set
                Me("SMS27") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Assigning Nothing here stores Nothing for the session. A later read of the slot then
        ''' returns Nothing rather than "".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SMS28() As String
            Get
                Return CType(Me("SMS28"),String)
            End Get
            Set
                Me("SMS28") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Slot 29 is reached with n = 29. A loop written as For n = 1 To 32 visits it, while For n
        ''' = 0 To 31 does so only if one is added before formatting.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SMS29() As String
            Get
                Return CType(Me("SMS29"),String)
            End Get
            Set
                Me("SMS29") = value
            End Set
        End Property
        
        ''' <summary>
        ''' "SMS" &amp; 30.ToString("00") = "SMS30". It is the third slot from the end of the group.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SMS30() As String
            Get
                Return CType(Me("SMS30"),String)
            End Get
            Set
                Me("SMS30") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 30 lands here. Index 31 maps to SMS32, the last slot, and
        ''' index 32 would build "SMS33".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SMS31() As String
            Get
                Return CType(Me("SMS31"),String)
            End Get
            Set
                Me("SMS31") = value
            End Set
        End Property
        
        ''' <summary>
        ''' SMS32 is the last slot of this group. An index of 33 would build "SMS33", which is not
        ''' declared and throws from the indexer.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SMS32() As String
            Get
                ' An element at zero-based index 31 maps here, because 31 + 1 = 32. An array of 32
                ' elements fills SMS01 to SMS32 exactly.
                Return CType(Me("SMS32"),String)
            End Get
            Set
                ' Writing here changes no other slot. Nothing wraps around to SMS01 when the group
                ' is full.
                Me("SMS32") = value
            End Set
        End Property
        
        ''' <summary>
        ''' PER has only eight slots, PER01 to PER08, fewer than the 32 of the SMS, SLG, SDG, ELG
        ''' and EDG groups. Loops shared across groups must use each group's own upper bound.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property PER01() As String
            Get
                ' The key is built as "PER" & 1.ToString("00") = "PER01". The PER keys use the
                ' same two-digit suffix as the 32-slot groups.
                Return CType(Me("PER01"),String)
            End Get
            Set
                ' Setting PER01 leaves PER02 to PER08 as they are, because each slot is saved
                ' under its own key.
                Me("PER01") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 1 maps here: 1 + 1 = 2 gives the key "PER02".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property PER02() As String
            Get
                Return CType(Me("PER02"),String)
            End Get
            Set
                Me("PER02") = value
            End Set
        End Property
        
        ''' <summary>
        ''' This is a text slot that stays empty until set. "PER" &amp; 3.ToString("00") = "PER03".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property PER03() As String
            Get
                Return CType(Me("PER03"),String)
            End Get
            Set
                Me("PER03") = value
            End Set
        End Property
        
        ''' <summary>
        ''' For n = 1 To 8 reaches PER04 on its fourth pass. The key is "PER" &amp;
        ''' 4.ToString("00").
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property PER04() As String
            Get
                Return CType(Me("PER04"),String)
            End Get
            Set
                Me("PER04") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An assignment here raises SettingChanging with SettingName "PER05", and a handler may
        ''' cancel it before the slot changes.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property PER05() As String
            Get
                Return CType(Me("PER05"),String)
            End Get
            Set
                Me("PER05") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 5 maps here: 5 + 1 = 6 gives the key "PER06".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property PER06() As String
            Get
                Return CType(Me("PER06"),String)
            End Get
            Set
                Me("PER06") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like the rest of PER, its default is empty, so an unused slot reads as "" and cannot be
        ''' told apart from one cleared by assigning "".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property PER07() As String
            Get
                Return CType(Me("PER07"),String)
            End Get
            Set
                Me("PER07") = value
            End Set
        End Property
        
        ''' <summary>
        ''' PER08 is the last PER slot. "PER09" is not declared.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property PER08() As String
            Get
                ' For n = 1 To 8 ends here. A zero-based array of eight elements maps its last
                ' element, index 7, to this slot.
                Return CType(Me("PER08"),String)
            End Get
            Set
                ' No PER slot follows this one. Code that shifts entries upward must stop here,
                ' because the next position would build "PER09".
                Me("PER08") = value
            End Set
        End Property
        
        ''' <summary>
        ''' TEL also stops at eight, TEL01 to TEL08. Phone numbers are kept as text so that a
        ''' leading "+" or leading zeros are preserved.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TEL01() As String
            Get
                ' The saved text is returned as it is, so numbers typed with different spacing or
                ' punctuation compare as different strings.
                Return CType(Me("TEL01"),String)
            End Get
            Set
                ' Writing TEL01 does not change totalTelefones. Keeping that counter in step with
                ' the slots is up to the caller.
                Me("TEL01") = value
            End Set
        End Property
        
        ''' <summary>
        ''' "TEL" &amp; 2.ToString("00") = "TEL02". An element at zero-based index 1 maps here.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TEL02() As String
            Get
                Return CType(Me("TEL02"),String)
            End Get
            Set
                Me("TEL02") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An unused slot reads "", the same as a slot cleared by assigning "". An empty value is
        ''' therefore the only sign that a TEL slot is free.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TEL03() As String
            Get
                Return CType(Me("TEL03"),String)
            End Get
            Set
                Me("TEL03") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 3 maps here: 3 + 1 = 4 gives the key "TEL04".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TEL04() As String
            Get
                Return CType(Me("TEL04"),String)
            End Get
            Set
                Me("TEL04") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each TEL slot is read and written under the lock added by Synchronized, one get or set
        ''' call at a time.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TEL05() As String
            Get
                Return CType(Me("TEL05"),String)
            End Get
            Set
                Me("TEL05") = value
            End Set
        End Property
        
        ''' <summary>
        ''' For n = 1 To 8 reaches TEL06 on its sixth pass. Its key is built as "TEL" &amp;
        ''' 6.ToString("00").
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TEL06() As String
            Get
                Return CType(Me("TEL06"),String)
            End Get
            Set
                Me("TEL06") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 6 maps here. Index 7 maps to TEL08, and index 8 would
        ''' build "TEL09", which is not declared.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TEL07() As String
            Get
                Return CType(Me("TEL07"),String)
            End Get
            Set
                Me("TEL07") = value
            End Set
        End Property
        
        ''' <summary>
        ''' TEL08 is the last TEL slot. Nothing here ties totalTelefones to this limit of eight.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TEL08() As String
            Get
                ' If totalTelefones reads 8, a loop up to that count visits TEL01 to TEL08. A
                ' value of 9 would make the same loop build "TEL09".
                Return CType(Me("TEL08"),String)
            End Get
            Set
                ' PropertyChanged fires with the name "TEL08" after the assignment is accepted. A
                ' cancelled SettingChanging skips both the change and the notification.
                Me("TEL08") = value
            End Set
        End Property
        
        ''' <summary>
        ''' SLG01 to SLG32 follow the same two-digit, 32-slot scheme as SMS. An index of n builds
        ''' the key "SLG" &amp; n.ToString("00").
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SLG01() As String
            Get
                ' For n = 1 To 32 starts here, because "SLG" & 1.ToString("00") = "SLG01". The
                ' slot returns "" until a value is stored.
                Return CType(Me("SLG01"),String)
            End Get
            Set
                ' If a SettingChanging handler cancels, SLG01 keeps its previous value and no
                ' PropertyChanged is raised.
                Me("SLG01") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 1 maps here: 1 + 1 = 2 gives the key "SLG02".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SLG02() As String
            Get
                Return CType(Me("SLG02"),String)
            End Get
            Set
                Me("SLG02") = value
            End Set
        End Property
        
        ''' <summary>
        ''' The slot is empty until assigned. A read returns "" from the attribute default when
        ''' user.config has no SLG03 entry.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SLG03() As String
            Get
                Return CType(Me("SLG03"),String)
            End Get
            Set
                Me("SLG03") = value
            End Set
        End Property
        
        ''' <summary>
        ''' The same n builds keys in several groups; for example, n = 4 gives SLG04, SDG04, ELG04
        ''' and EDG04. Nothing here ties their contents together.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SLG04() As String
            Get
                Return CType(Me("SLG04"),String)
            End Get
            Set
                Me("SLG04") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 4 maps here: 4 + 1 = 5 gives the key "SLG05".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SLG05() As String
            Get
                Return CType(Me("SLG05"),String)
            End Get
            Set
                Me("SLG05") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Save writes SLG06 together with every other setting of the class. There is no way here
        ''' to save a single slot.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SLG06() As String
            Get
                Return CType(Me("SLG06"),String)
            End Get
            Set
                Me("SLG06") = value
            End Set
        End Property
        
        ''' <summary>
        ''' "SLG" &amp; 7.ToString("00") = "SLG07". Using 7.ToString() alone would give "SLG7",
        ''' which is not declared.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SLG07() As String
            Get
                Return CType(Me("SLG07"),String)
            End Get
            Set
                Me("SLG07") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 7 maps here. For n = 1 To 8 stops at this slot and covers
        ''' a quarter of the group.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SLG08() As String
            Get
                Return CType(Me("SLG08"),String)
            End Get
            Set
                Me("SLG08") = value
            End Set
        End Property
        
        ''' <summary>
        ''' SLG09 is the last slot whose key depends on the leading zero: 9.ToString("00") = "09".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SLG09() As String
            Get
                Return CType(Me("SLG09"),String)
            End Get
            Set
                Me("SLG09") = value
            End Set
        End Property
        
        ''' <summary>
        ''' From here on the suffix is already two digits: 10.ToString("00") = "10".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SLG10() As String
            Get
                Return CType(Me("SLG10"),String)
            End Get
            Set
                Me("SLG10") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 10 maps here: 10 + 1 = 11 gives the key "SLG11".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SLG11() As String
            Get
                Return CType(Me("SLG11"),String)
            End Get
            Set
                Me("SLG11") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reload discards an unsaved SLG12 assignment and returns the stored text, or "" if none
        ''' was saved.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SLG12() As String
            Get
                Return CType(Me("SLG12"),String)
            End Get
            Set
                Me("SLG12") = value
            End Set
        End Property
        
        ''' <summary>
        ''' PropertyChanged carries the name "SLG13" after each accepted write, even when the value
        ''' did not change.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SLG13() As String
            Get
                Return CType(Me("SLG13"),String)
            End Get
            Set
                Me("SLG13") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 13 maps here: 13 + 1 = 14 gives the key "SLG14".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SLG14() As String
            Get
                Return CType(Me("SLG14"),String)
            End Get
            Set
                Me("SLG14") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Text of any length is accepted. Nothing here trims it, checks it or limits it before it
        ''' is stored.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SLG15() As String
            Get
                Return CType(Me("SLG15"),String)
            End Get
            Set
                Me("SLG15") = value
            End Set
        End Property
        
        ''' <summary>
        ''' This slot ends the first half of the group. n = 16 builds "SLG16", and n = 17 starts the
        ''' second half.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SLG16() As String
            Get
                Return CType(Me("SLG16"),String)
            End Get
            Set
                Me("SLG16") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 16 maps here: 16 + 1 = 17 gives the key "SLG17".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SLG17() As String
            Get
                Return CType(Me("SLG17"),String)
            End Get
            Set
                Me("SLG17") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Assigning Nothing stores Nothing for the session. String.IsNullOrEmpty is the test that
        ''' covers both an empty slot and one set to Nothing.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SLG18() As String
            Get
                Return CType(Me("SLG18"),String)
            End Get
            Set
                Me("SLG18") = value
            End Set
        End Property
        
        ''' <summary>
        ''' "SLG" &amp; 19.ToString("00") = "SLG19". Writing it leaves SLG18 and SLG20 unchanged.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SLG19() As String
            Get
                Return CType(Me("SLG19"),String)
            End Get
            Set
                Me("SLG19") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 19 maps here. Changing the empty default affects only
        ''' users who have no saved SLG20 value.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SLG20() As String
            Get
                Return CType(Me("SLG20"),String)
            End Get
            Set
                Me("SLG20") = value
            End Set
        End Property
        
        ''' <summary>
        ''' A SettingChanging handler sees SettingName "SLG21" and the proposed text as NewValue
        ''' before the slot changes.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SLG21() As String
            Get
                Return CType(Me("SLG21"),String)
            End Get
            Set
                Me("SLG21") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 21 maps here: 21 + 1 = 22 gives the key "SLG22".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SLG22() As String
            Get
                Return CType(Me("SLG22"),String)
            End Get
            Set
                Me("SLG22") = value
            End Set
        End Property
        
        ''' <summary>
        ''' A slot never written and one cleared with "" read the same. Emptiness is the only marker
        ''' of an unused SLG slot.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SLG23() As String
            Get
                Return CType(Me("SLG23"),String)
            End Get
            Set
                Me("SLG23") = value
            End Set
        End Property
        
        ''' <summary>
        ''' "SLG" &amp; 24.ToString("00") = "SLG24". A negative index gives "SLG-24", for example,
        ''' which names no setting.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SLG24() As String
            Get
                Return CType(Me("SLG24"),String)
            End Get
            Set
                Me("SLG24") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 24 maps here: 24 + 1 = 25 gives the key "SLG25".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SLG25() As String
            Get
                Return CType(Me("SLG25"),String)
            End Get
            Set
                Me("SLG25") = value
            End Set
        End Property
        
        ''' <summary>
        ''' The value is kept in memory until Save runs. A session that never saves loses the
        ''' changes made here.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SLG26() As String
            Get
                Return CType(Me("SLG26"),String)
            End Get
            Set
                Me("SLG26") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 26 maps here: 26 + 1 = 27 gives the key "SLG27".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SLG27() As String
            Get
                Return CType(Me("SLG27"),String)
            End Get
            Set
                Me("SLG27") = value
            End Set
        End Property
        
        ''' <summary>
        ''' "SLG" &amp; 28.ToString("00") = "SLG28". Four slots remain in the group after this one.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SLG28() As String
            Get
                Return CType(Me("SLG28"),String)
            End Get
            Set
                Me("SLG28") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each read is one locked indexer call. Reading SLG29 and then SLG30 takes two calls, and
        ''' another thread may write between them.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SLG29() As String
            Get
                Return CType(Me("SLG29"),String)
            End Get
            Set
                Me("SLG29") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 29 maps here: 29 + 1 = 30 gives the key "SLG30".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SLG30() As String
            Get
                Return CType(Me("SLG30"),String)
            End Get
            Set
                Me("SLG30") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 30 maps here. Index 31 maps to SLG32, and index 32 would
        ''' build "SLG33".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SLG31() As String
            Get
                Return CType(Me("SLG31"),String)
            End Get
            Set
                Me("SLG31") = value
            End Set
        End Property
        
        ''' <summary>
        ''' SLG32 closes this group.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SLG32() As String
            Get
                ' For n = 1 To 32 reads this slot last. A 32-element zero-based array maps its
                ' final element, index 31, here.
                Return CType(Me("SLG32"),String)
            End Get
            Set
                ' No SLG slot follows this one, and writing here never changes another key.
                Me("SLG32") = value
            End Set
        End Property
        
        ''' <summary>
        ''' SDG01 to SDG32 use the same 32-slot, two-digit naming.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SDG01() As String
            Get
                ' This slot is reached with n = 1: "SDG" & 1.ToString("00") = "SDG01". It returns
                ' "" until a value is stored.
                Return CType(Me("SDG01"),String)
            End Get
            Set
                ' The assignment raises SettingChanging and then, unless a handler cancels it,
                ' PropertyChanged with the name "SDG01".
                Me("SDG01") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 1 maps here: 1 + 1 = 2 gives the key "SDG02".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SDG02() As String
            Get
                Return CType(Me("SDG02"),String)
            End Get
            Set
                Me("SDG02") = value
            End Set
        End Property
        
        ''' <summary>
        ''' SDG03 shares its number with SLG03, ELG03 and EDG03, but it is stored and saved under
        ''' its own key.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SDG03() As String
            Get
                Return CType(Me("SDG03"),String)
            End Get
            Set
                Me("SDG03") = value
            End Set
        End Property
        
        ''' <summary>
        ''' "SDG" &amp; 4.ToString("00") = "SDG04". Without the format string the key would be
        ''' "SDG4".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SDG04() As String
            Get
                Return CType(Me("SDG04"),String)
            End Get
            Set
                Me("SDG04") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Save writes this slot together with all other settings. Nothing here persists SDG05 on
        ''' its own.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SDG05() As String
            Get
                Return CType(Me("SDG05"),String)
            End Get
            Set
                Me("SDG05") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 5 maps here: 5 + 1 = 6 gives the key "SDG06".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SDG06() As String
            Get
                Return CType(Me("SDG06"),String)
            End Get
            Set
                Me("SDG06") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reload drops an unsaved write to SDG07 and rereads the stored value.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SDG07() As String
            Get
                Return CType(Me("SDG07"),String)
            End Get
            Set
                Me("SDG07") = value
            End Set
        End Property
        
        ''' <summary>
        ''' "SDG" &amp; 8.ToString("00") = "SDG08". The padding is what makes the built key match
        ''' the property name.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SDG08() As String
            Get
                Return CType(Me("SDG08"),String)
            End Get
            Set
                Me("SDG08") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 8 maps here: 8 + 1 = 9 gives the key "SDG09".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SDG09() As String
            Get
                Return CType(Me("SDG09"),String)
            End Get
            Set
                Me("SDG09") = value
            End Set
        End Property
        
        ''' <summary>
        ''' SDG10 is the first slot with a natural two-digit suffix: 10.ToString("00") = "10".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SDG10() As String
            Get
                Return CType(Me("SDG10"),String)
            End Get
            Set
                Me("SDG10") = value
            End Set
        End Property
        
        ''' <summary>
        ''' The default is empty. When user.config has no SDG11 entry, the read returns "".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SDG11() As String
            Get
                Return CType(Me("SDG11"),String)
            End Get
            Set
                Me("SDG11") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 11 maps here: 11 + 1 = 12 gives the key "SDG12".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SDG12() As String
            Get
                Return CType(Me("SDG12"),String)
            End Get
            Set
                Me("SDG12") = value
            End Set
        End Property
        
        ''' <summary>
        ''' A SettingChanging handler that cancels keeps the previous SDG13 text and suppresses
        ''' PropertyChanged.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SDG13() As String
            Get
                Return CType(Me("SDG13"),String)
            End Get
            Set
                Me("SDG13") = value
            End Set
        End Property
        
        ''' <summary>
        ''' "SDG" &amp; 14.ToString("00") = "SDG14". Each slot is independent of the ones next to
        ''' it.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SDG14() As String
            Get
                Return CType(Me("SDG14"),String)
            End Get
            Set
                Me("SDG14") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 14 maps here: 14 + 1 = 15 gives the key "SDG15".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SDG15() As String
            Get
                Return CType(Me("SDG15"),String)
            End Get
            Set
                Me("SDG15") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Slot 16 closes the first half of the group, and n = 17 begins the second half.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SDG16() As String
            Get
                Return CType(Me("SDG16"),String)
            End Get
            Set
                Me("SDG16") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Assigning Nothing is accepted and reads back as Nothing, not "", for the rest of the
        ''' session.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SDG17() As String
            Get
                Return CType(Me("SDG17"),String)
            End Get
            Set
                Me("SDG17") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 17 maps here: 17 + 1 = 18 gives the key "SDG18".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SDG18() As String
            Get
                Return CType(Me("SDG18"),String)
            End Get
            Set
                Me("SDG18") = value
            End Set
        End Property
        
        ''' <summary>
        ''' "SDG" &amp; 19.ToString("00") = "SDG19". The value is text and is returned as stored.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SDG19() As String
            Get
                Return CType(Me("SDG19"),String)
            End Get
            Set
                Me("SDG19") = value
            End Set
        End Property
        
        ''' <summary>
        ''' PropertyChanged fires as "SDG20" after an accepted write, even when the text is
        ''' unchanged.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SDG20() As String
            Get
                Return CType(Me("SDG20"),String)
            End Get
            Set
                Me("SDG20") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 20 maps here: 20 + 1 = 21 gives the key "SDG21".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SDG21() As String
            Get
                Return CType(Me("SDG21"),String)
            End Get
            Set
                Me("SDG21") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Changing the empty default here affects only users who have never saved a value for
        ''' SDG22.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SDG22() As String
            Get
                Return CType(Me("SDG22"),String)
            End Get
            Set
                Me("SDG22") = value
            End Set
        End Property
        
        ''' <summary>
        ''' "SDG" &amp; 23.ToString("00") = "SDG23". Nine slots remain in the group after this one.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SDG23() As String
            Get
                Return CType(Me("SDG23"),String)
            End Get
            Set
                Me("SDG23") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 23 maps here: 23 + 1 = 24 gives the key "SDG24".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SDG24() As String
            Get
                Return CType(Me("SDG24"),String)
            End Get
            Set
                Me("SDG24") = value
            End Set
        End Property
        
        ''' <summary>
        ''' A read-modify-write on this slot spans two locked calls and is not atomic across them.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SDG25() As String
            Get
                Return CType(Me("SDG25"),String)
            End Get
            Set
                Me("SDG25") = value
            End Set
        End Property
        
        ''' <summary>
        ''' "SDG" &amp; 26.ToString("00") = "SDG26". Writing it changes no other SDG key.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SDG26() As String
            Get
                Return CType(Me("SDG26"),String)
            End Get
            Set
                Me("SDG26") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 26 maps here: 26 + 1 = 27 gives the key "SDG27".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SDG27() As String
            Get
                Return CType(Me("SDG27"),String)
            End Get
            Set
                Me("SDG27") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Text is stored as given. Nothing trims spaces or limits its length.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SDG28() As String
            Get
                Return CType(Me("SDG28"),String)
            End Get
            Set
                Me("SDG28") = value
            End Set
        End Property
        
        ''' <summary>
        ''' For n = 1 To 32 reaches this slot on its 29th pass, building "SDG29".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SDG29() As String
            Get
                Return CType(Me("SDG29"),String)
            End Get
            Set
                Me("SDG29") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 29 maps here: 29 + 1 = 30 gives the key "SDG30".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SDG30() As String
            Get
                Return CType(Me("SDG30"),String)
            End Get
            Set
                Me("SDG30") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 30 maps here, and index 31 maps to SDG32. Index 32 would
        ''' build "SDG33".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SDG31() As String
            Get
                Return CType(Me("SDG31"),String)
            End Get
            Set
                Me("SDG31") = value
            End Set
        End Property
        
        ''' <summary>
        ''' SDG32 closes this group.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SDG32() As String
            Get
                ' This is the last pass of For n = 1 To 32: "SDG" & 32.ToString("00") = "SDG32".
                Return CType(Me("SDG32"),String)
            End Get
            Set
                ' Writing the last slot changes no other key, and nothing wraps around to SDG01.
                Me("SDG32") = value
            End Set
        End Property
        
        ''' <summary>
        ''' DXQ and DXA are single String settings, not numbered slots, so they sit outside any
        ''' indexed group.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DXQ() As String
            Get
                ' Reads "" until set. Unlike the numbered slots, this key has no suffix and is not
                ' built from an index.
                Return CType(Me("DXQ"),String)
            End Get
            Set
                ' Assignment changes only the in-memory value. Save, whether on exit or called
                ' directly, persists it along with every other setting.
                Me("DXQ") = value
            End Set
        End Property
        
        ''' <summary>
        ''' DXA is declared next to DXQ, but nothing here links them. Each is loaded, changed and
        ''' saved independently of the other.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property DXA() As String
            Get
                ' Returns the empty default until a value is assigned or loaded from user.config.
                Return CType(Me("DXA"),String)
            End Get
            Set
                ' After the assignment is accepted, PropertyChanged is raised with the name "DXA".
                ' Subscribers get only the name and must read the value back.
                Me("DXA") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Counter with default 0, stored as a plain Integer. Increments are not checked for
        ''' overflow here. A setting saved at Integer.MaxValue and then increased overflows in the
        ''' calling code, not in this property.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property totalTelefones() As Integer
            Get
                ' Returns 0 on first run, converted from the attribute text "0". The value is
                ' whatever was last assigned, not a count taken from TEL01 to TEL08.
                Return CType(Me("totalTelefones"),Integer)
            End Get
            Set
                ' totalTelefones += 1 is a get followed by a set. The Synchronized lock guards
                ' each call, not the pair, so two threads incrementing at once can lose one
                ' increase.
                Me("totalTelefones") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Default 0. This value is kept separately from the SMS slots and is not derived from how
        ''' many of them are filled.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property totalMensagens() As Integer
            Get
                ' A saved value of 5 reads back as 5 whatever the SMS slots hold now, because the
                ' two are stored separately.
                Return CType(Me("totalMensagens"),Integer)
            End Get
            Set
                ' Negative values are stored as given. Nothing here clamps the counter to the
                ' range 0 to 32.
                Me("totalMensagens") = value
            End Set
        End Property
        
        ''' <summary>
        ''' ELG01 is declared Integer with default 0, while ELG02 to ELG32 are String. Code that
        ''' treats the ELG group uniformly by building keys must convert this one slot.
        ''' CType(Me("ELG01"), String) gives "0" for the default, not an empty string.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ELG01() As Integer
            Get
                ' Returns the Integer 0 until set. The default text "0" is converted at load,
                ' unlike the empty text used by ELG02 to ELG32.
                Return CType(Me("ELG01"),Integer)
            End Get
            Set
                ' PropertyChanged fires with "ELG01" after the assignment. Subscribers receive the
                ' name, not the value, and read it back through the property.
                Me("ELG01") = value
            End Set
        End Property
        
        ''' <summary>
        ''' ELG02 to ELG32 are String slots with empty defaults, named with the same two-digit
        ''' suffix as the other 32-slot groups.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ELG02() As String
            Get
                ' Returns text. A loop over ELG with n from 2 to 32 can treat every slot the same
                ' way, while n = 1 needs the Integer path.
                Return CType(Me("ELG02"),String)
            End Get
            Set
                ' Assigning "" clears the slot and makes it equal to its default again.
                Me("ELG02") = value
            End Set
        End Property
        
        ''' <summary>
        ''' ELG03 is a String slot like the others from ELG02 on. "ELG" &amp; 3.ToString("00") =
        ''' "ELG03".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ELG03() As String
            Get
                Return CType(Me("ELG03"),String)
            End Get
            Set
                Me("ELG03") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 3 maps here. Because ELG01 is an Integer, an array of
        ''' String values indexed from zero needs its element 0 handled separately.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ELG04() As String
            Get
                Return CType(Me("ELG04"),String)
            End Get
            Set
                Me("ELG04") = value
            End Set
        End Property
        
        ''' <summary>
        ''' The slot is empty until assigned, and reads "" when user.config holds no ELG05 entry.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ELG05() As String
            Get
                Return CType(Me("ELG05"),String)
            End Get
            Set
                Me("ELG05") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 5 maps here: 5 + 1 = 6 gives the key "ELG06".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ELG06() As String
            Get
                Return CType(Me("ELG06"),String)
            End Get
            Set
                Me("ELG06") = value
            End Set
        End Property
        
        ''' <summary>
        ''' "ELG" &amp; 7.ToString("00") = "ELG07". Without the format string, the key "ELG7" is not
        ''' declared.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ELG07() As String
            Get
                Return CType(Me("ELG07"),String)
            End Get
            Set
                Me("ELG07") = value
            End Set
        End Property
        
        ''' <summary>
        ''' A cancelled SettingChanging keeps the old ELG08 text and raises no PropertyChanged.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ELG08() As String
            Get
                Return CType(Me("ELG08"),String)
            End Get
            Set
                Me("ELG08") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 8 maps here, and 9.ToString("00") = "09" gives the key
        ''' "ELG09".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ELG09() As String
            Get
                Return CType(Me("ELG09"),String)
            End Get
            Set
                Me("ELG09") = value
            End Set
        End Property
        
        ''' <summary>
        ''' 10.ToString("00") = "10", so the key is "ELG10" with no padding added.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ELG10() As String
            Get
                Return CType(Me("ELG10"),String)
            End Get
            Set
                Me("ELG10") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Save writes ELG11 together with all other settings of the class in one operation.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ELG11() As String
            Get
                Return CType(Me("ELG11"),String)
            End Get
            Set
                Me("ELG11") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 11 maps here: 11 + 1 = 12 gives the key "ELG12".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ELG12() As String
            Get
                Return CType(Me("ELG12"),String)
            End Get
            Set
                Me("ELG12") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reload discards an unsaved assignment here and rereads the stored text.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ELG13() As String
            Get
                Return CType(Me("ELG13"),String)
            End Get
            Set
                Me("ELG13") = value
            End Set
        End Property
        
        ''' <summary>
        ''' "ELG" &amp; 14.ToString("00") = "ELG14". Writing it leaves the neighbouring slots
        ''' unchanged.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ELG14() As String
            Get
                Return CType(Me("ELG14"),String)
            End Get
            Set
                Me("ELG14") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 14 maps here: 14 + 1 = 15 gives the key "ELG15".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ELG15() As String
            Get
                Return CType(Me("ELG15"),String)
            End Get
            Set
                Me("ELG15") = value
            End Set
        End Property
        
        ''' <summary>
        ''' This slot closes the first half of the group; n = 16 builds "ELG16".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ELG16() As String
            Get
                Return CType(Me("ELG16"),String)
            End Get
            Set
                Me("ELG16") = value
            End Set
        End Property
        
        ''' <summary>
        ''' If Nothing is assigned here, the slot reads back as Nothing, not "", for the rest of the
        ''' session.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ELG17() As String
            Get
                Return CType(Me("ELG17"),String)
            End Get
            Set
                Me("ELG17") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 17 maps here: 17 + 1 = 18 gives the key "ELG18".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ELG18() As String
            Get
                Return CType(Me("ELG18"),String)
            End Get
            Set
                Me("ELG18") = value
            End Set
        End Property
        
        ''' <summary>
        ''' "ELG" &amp; 19.ToString("00") = "ELG19". The text is returned exactly as stored.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ELG19() As String
            Get
                Return CType(Me("ELG19"),String)
            End Get
            Set
                Me("ELG19") = value
            End Set
        End Property
        
        ''' <summary>
        ''' PropertyChanged is raised as "ELG20" after every accepted write, including one that does
        ''' not change the value.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ELG20() As String
            Get
                Return CType(Me("ELG20"),String)
            End Get
            Set
                Me("ELG20") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 20 maps here: 20 + 1 = 21 gives the key "ELG21".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ELG21() As String
            Get
                Return CType(Me("ELG21"),String)
            End Get
            Set
                Me("ELG21") = value
            End Set
        End Property
        
        ''' <summary>
        ''' The stored text is returned exactly. Nothing here checks its content or length.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ELG22() As String
            Get
                Return CType(Me("ELG22"),String)
            End Get
            Set
                Me("ELG22") = value
            End Set
        End Property
        
        ''' <summary>
        ''' "ELG" &amp; 23.ToString("00") = "ELG23". Nine ELG slots follow this one.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ELG23() As String
            Get
                Return CType(Me("ELG23"),String)
            End Get
            Set
                Me("ELG23") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 23 maps here: 23 + 1 = 24 gives the key "ELG24".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ELG24() As String
            Get
                Return CType(Me("ELG24"),String)
            End Get
            Set
                Me("ELG24") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Changing the empty default affects only users who have no saved ELG25 value.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ELG25() As String
            Get
                Return CType(Me("ELG25"),String)
            End Get
            Set
                Me("ELG25") = value
            End Set
        End Property
        
        ''' <summary>
        ''' "ELG" &amp; 26.ToString("00") = "ELG26". The slot is saved under its own key.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ELG26() As String
            Get
                Return CType(Me("ELG26"),String)
            End Get
            Set
                Me("ELG26") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 26 maps here: 26 + 1 = 27 gives the key "ELG27".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ELG27() As String
            Get
                Return CType(Me("ELG27"),String)
            End Get
            Set
                Me("ELG27") = value
            End Set
        End Property
        
        ''' <summary>
        ''' A get and a later set on ELG28 are two locked calls, and another thread can write
        ''' between them.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ELG28() As String
            Get
                Return CType(Me("ELG28"),String)
            End Get
            Set
                Me("ELG28") = value
            End Set
        End Property
        
        ''' <summary>
        ''' "ELG" &amp; 29.ToString("00") = "ELG29". For n = 1 To 32 reaches it on the 29th pass.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ELG29() As String
            Get
                Return CType(Me("ELG29"),String)
            End Get
            Set
                Me("ELG29") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 29 maps here: 29 + 1 = 30 gives the key "ELG30".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ELG30() As String
            Get
                Return CType(Me("ELG30"),String)
            End Get
            Set
                Me("ELG30") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 30 maps here, and index 31 maps to ELG32. Index 32 would
        ''' build "ELG33".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ELG31() As String
            Get
                Return CType(Me("ELG31"),String)
            End Get
            Set
                Me("ELG31") = value
            End Set
        End Property
        
        ''' <summary>
        ''' ELG32 closes this group.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ELG32() As String
            Get
                ' For n = 1 To 32 ends on this String slot, even though its first pass, n = 1,
                ' reads the Integer ELG01.
                Return CType(Me("ELG32"),String)
            End Get
            Set
                ' Writing here affects no other ELG key, and nothing wraps around to ELG02.
                Me("ELG32") = value
            End Set
        End Property
        
        ''' <summary>
        ''' EDG01 to EDG32 are all String, unlike ELG, which has one Integer slot. The keys follow
        ''' the same "EDG" &amp; n.ToString("00") pattern.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EDG01() As String
            Get
                ' Unlike ELG01, this first slot returns a String, so a loop over EDG needs no
                ' special case for n = 1.
                Return CType(Me("EDG01"),String)
            End Get
            Set
                ' Each accepted write raises PropertyChanged with the name "EDG01". A cancelled
                ' one leaves the old value in place.
                Me("EDG01") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 1 maps here: 1 + 1 = 2 gives the key "EDG02".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EDG02() As String
            Get
                Return CType(Me("EDG02"),String)
            End Get
            Set
                Me("EDG02") = value
            End Set
        End Property
        
        ''' <summary>
        ''' "EDG" &amp; 3.ToString("00") = "EDG03". Without the padding, the key would be "EDG3".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EDG03() As String
            Get
                Return CType(Me("EDG03"),String)
            End Get
            Set
                Me("EDG03") = value
            End Set
        End Property
        
        ''' <summary>
        ''' The default is empty, so the slot reads "" until something is assigned or loaded.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EDG04() As String
            Get
                Return CType(Me("EDG04"),String)
            End Get
            Set
                Me("EDG04") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 4 maps here: 4 + 1 = 5 gives the key "EDG05".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EDG05() As String
            Get
                Return CType(Me("EDG05"),String)
            End Get
            Set
                Me("EDG05") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Save persists EDG06 together with every other setting in one operation.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EDG06() As String
            Get
                Return CType(Me("EDG06"),String)
            End Get
            Set
                Me("EDG06") = value
            End Set
        End Property
        
        ''' <summary>
        ''' "EDG" &amp; 7.ToString("00") = "EDG07". The slot is independent of EDG06 and EDG08.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EDG07() As String
            Get
                Return CType(Me("EDG07"),String)
            End Get
            Set
                Me("EDG07") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 7 maps here: 7 + 1 = 8 gives the key "EDG08".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EDG08() As String
            Get
                Return CType(Me("EDG08"),String)
            End Get
            Set
                Me("EDG08") = value
            End Set
        End Property
        
        ''' <summary>
        ''' 9.ToString("00") = "09". This is the last EDG key that needs the leading zero.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EDG09() As String
            Get
                Return CType(Me("EDG09"),String)
            End Get
            Set
                Me("EDG09") = value
            End Set
        End Property
        
        ''' <summary>
        ''' n = 10 builds "EDG10" directly, because the number already has two digits.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EDG10() As String
            Get
                Return CType(Me("EDG10"),String)
            End Get
            Set
                Me("EDG10") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 10 maps here: 10 + 1 = 11 gives the key "EDG11".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EDG11() As String
            Get
                Return CType(Me("EDG11"),String)
            End Get
            Set
                Me("EDG11") = value
            End Set
        End Property
        
        ''' <summary>
        ''' A SettingChanging handler may cancel a write here, leaving the old text in place.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EDG12() As String
            Get
                Return CType(Me("EDG12"),String)
            End Get
            Set
                Me("EDG12") = value
            End Set
        End Property
        
        ''' <summary>
        ''' "EDG" &amp; 13.ToString("00") = "EDG13". The text is returned as stored.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EDG13() As String
            Get
                Return CType(Me("EDG13"),String)
            End Get
            Set
                Me("EDG13") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 13 maps here: 13 + 1 = 14 gives the key "EDG14".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EDG14() As String
            Get
                Return CType(Me("EDG14"),String)
            End Get
            Set
                Me("EDG14") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reload drops an unsaved EDG15 write and rereads the stored value.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EDG15() As String
            Get
                Return CType(Me("EDG15"),String)
            End Get
            Set
                Me("EDG15") = value
            End Set
        End Property
        
        ''' <summary>
        ''' n = 16 ends the first half of the group, and "EDG16" is its key.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EDG16() As String
            Get
                Return CType(Me("EDG16"),String)
            End Get
            Set
                Me("EDG16") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 16 maps here: 16 + 1 = 17 gives the key "EDG17".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EDG17() As String
            Get
                Return CType(Me("EDG17"),String)
            End Get
            Set
                Me("EDG17") = value
            End Set
        End Property
        
        ''' <summary>
        ''' If Nothing is assigned, the slot reads back as Nothing during the session, not as "".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EDG18() As String
            Get
                Return CType(Me("EDG18"),String)
            End Get
            Set
                Me("EDG18") = value
            End Set
        End Property
        
        ''' <summary>
        ''' "EDG" &amp; 19.ToString("00") = "EDG19". Writing it changes no other slot.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EDG19() As String
            Get
                Return CType(Me("EDG19"),String)
            End Get
            Set
                Me("EDG19") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 19 maps here: 19 + 1 = 20 gives the key "EDG20".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EDG20() As String
            Get
                Return CType(Me("EDG20"),String)
            End Get
            Set
                Me("EDG20") = value
            End Set
        End Property
        
        ''' <summary>
        ''' A slot that was never set and one cleared with "" read the same here.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EDG21() As String
            Get
                Return CType(Me("EDG21"),String)
            End Get
            Set
                Me("EDG21") = value
            End Set
        End Property
        
        ''' <summary>
        ''' "EDG" &amp; 22.ToString("00") = "EDG22". Ten slots follow it in the group.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EDG22() As String
            Get
                Return CType(Me("EDG22"),String)
            End Get
            Set
                Me("EDG22") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 22 maps here: 22 + 1 = 23 gives the key "EDG23".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EDG23() As String
            Get
                Return CType(Me("EDG23"),String)
            End Get
            Set
                Me("EDG23") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Changing the empty default affects only users with no saved EDG24 value.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EDG24() As String
            Get
                Return CType(Me("EDG24"),String)
            End Get
            Set
                Me("EDG24") = value
            End Set
        End Property
        
        ''' <summary>
        ''' "EDG" &amp; 25.ToString("00") = "EDG25". For n = 1 To 32 reaches it on the 25th pass.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EDG25() As String
            Get
                Return CType(Me("EDG25"),String)
            End Get
            Set
                Me("EDG25") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 25 maps here: 25 + 1 = 26 gives the key "EDG26".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EDG26() As String
            Get
                Return CType(Me("EDG26"),String)
            End Get
            Set
                Me("EDG26") = value
            End Set
        End Property
        
        ''' <summary>
        ''' A get followed by a set on EDG27 is two locked calls, not one atomic step.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EDG27() As String
            Get
                Return CType(Me("EDG27"),String)
            End Get
            Set
                Me("EDG27") = value
            End Set
        End Property
        
        ''' <summary>
        ''' "EDG" &amp; 28.ToString("00") = "EDG28". The value is saved under its own key.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EDG28() As String
            Get
                Return CType(Me("EDG28"),String)
            End Get
            Set
                Me("EDG28") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 28 maps here: 28 + 1 = 29 gives the key "EDG29".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EDG29() As String
            Get
                Return CType(Me("EDG29"),String)
            End Get
            Set
                Me("EDG29") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Text is stored as given, with no trimming or length limit applied here.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EDG30() As String
            Get
                Return CType(Me("EDG30"),String)
            End Get
            Set
                Me("EDG30") = value
            End Set
        End Property
        
        ''' <summary>
        ''' An element at zero-based index 30 maps here. Index 31 maps to EDG32, and index 32 would
        ''' build "EDG33".
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EDG31() As String
            Get
                Return CType(Me("EDG31"),String)
            End Get
            Set
                Me("EDG31") = value
            End Set
        End Property
        
        ''' <summary>
        ''' EDG32 closes this group.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property EDG32() As String
            Get
                ' This is the last pass of For n = 1 To 32: "EDG" & 32.ToString("00") = "EDG32".
                Return CType(Me("EDG32"),String)
            End Get
            Set
                ' Writing the last EDG slot changes no other key, and nothing wraps around to
                ' EDG01.
                Me("EDG32") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as text rather than as a System.IO.Ports.Parity value. The default "Nenhuma" is
        ''' not one of that enum's member names (None, Odd, Even, Mark, Space), so code that turns
        ''' it into a port setting has to map the label, not pass it to Enum.Parse.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Nenhuma")>  _
        Public Property Parity() As String
            Get
                ' Whatever text was last saved comes back as it is. Nothing here checks it against
                ' a list of allowed labels.
                Return CType(Me("Parity"),String)
            End Get
            Set
                ' The label is stored exactly as given. A label in different case, such as
                ' "nenhuma", is a different string, so a case-sensitive mapping would not
                ' recognise it.
                Me("Parity") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Default 1. If cast to System.IO.Ports.StopBits, 1 maps to One and 2 maps to Two. One and
        ''' a half stop bits is member value 3, so it cannot be written as 1.5 in this Integer. A
        ''' value of 0 maps to None, which the serial port class rejects when assigned.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property Stopbits() As Integer
            Get
                ' Returns 1 until another value is stored. CType(My.Settings.Stopbits,
                ' IO.Ports.StopBits) yields One for that default.
                Return CType(Me("Stopbits"),Integer)
            End Get
            Set
                ' Any Integer is accepted and saved. Values outside the StopBits members are only
                ' detected when they are applied to a port.
                Me("Stopbits") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    ''' <summary>
    ''' HideModuleName lets callers write My.Settings without naming MySettingsProperty. The module
    ''' is Friend, so the shortcut exists only inside this assembly.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty

        ''' <summary>
        ''' HelpKeyword ties the property to the "My.Settings" help topic in the IDE. It has no
        ''' effect at run time.
        ''' </summary>
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.DalbeRia.My.MySettings
            Get
                ' Each My.Settings access runs the Default getter. In a Windows Forms build, the
                ' first use through this shortcut is therefore also what attaches the auto-save
                ' handler.
                Return Global.DalbeRia.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
