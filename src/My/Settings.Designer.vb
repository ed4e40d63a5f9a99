Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings 自動保存機能"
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
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property LunchBoxPath() As String
            Get
                Return CType(Me("LunchBoxPath"),String)
            End Get
            Set
                Me("LunchBoxPath") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("メイリオ, 9pt")>  _
        Public Property Font9() As Global.System.Drawing.Font
            Get
                Return CType(Me("Font9"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Font9") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("F1")>  _
        Public Property HotKey() As Global.System.Windows.Forms.Keys
            Get
                Return CType(Me("HotKey"),Global.System.Windows.Forms.Keys)
            End Get
            Set
                Me("HotKey") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Tab")>  _
        Public Property Key_親() As Global.System.Windows.Forms.Keys
            Get
                Return CType(Me("Key_親"),Global.System.Windows.Forms.Keys)
            End Get
            Set
                Me("Key_親") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Space")>  _
        Public Property Key_基本() As Global.System.Windows.Forms.Keys
            Get
                Return CType(Me("Key_基本"),Global.System.Windows.Forms.Keys)
            End Get
            Set
                Me("Key_基本") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5")>  _
        Public Property 列数() As Integer
            Get
                Return CType(Me("列数"),Integer)
            End Get
            Set
                Me("列数") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property 行数() As Integer
            Get
                Return CType(Me("行数"),Integer)
            End Get
            Set
                Me("行数") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("12345QWERTASDFGZXCVB")>  _
        Public Property KeyNames() As String
            Get
                Return CType(Me("KeyNames"),String)
            End Get
            Set
                Me("KeyNames") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("A")>  _
        Public Property ボタン定義() As String
            Get
                Return CType(Me("ボタン定義"),String)
            End Get
            Set
                Me("ボタン定義") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>  _
        Public Property size() As Global.System.Drawing.Size
            Get
                Return CType(Me("size"),Global.System.Drawing.Size)
            End Get
            Set
                Me("size") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("左手用")>  _
        Public Property キー配列型() As String
            Get
                Return CType(Me("キー配列型"),String)
            End Get
            Set
                Me("キー配列型") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property 数字行有り() As Boolean
            Get
                Return CType(Me("数字行有り"),Boolean)
            End Get
            Set
                Me("数字行有り") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("126")>  _
        Public Property 画像枠幅() As String
            Get
                Return CType(Me("画像枠幅"),String)
            End Get
            Set
                Me("画像枠幅") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("168")>  _
        Public Property sv縮小枠() As String
            Get
                Return CType(Me("sv縮小枠"),String)
            End Get
            Set
                Me("sv縮小枠") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("縦幅指定")>  _
        Public Property sv縮小枠型() As String
            Get
                Return CType(Me("sv縮小枠型"),String)
            End Get
            Set
                Me("sv縮小枠型") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("85")>  _
        Public Property sv画像品質() As Decimal
            Get
                Return CType(Me("sv画像品質"),Decimal)
            End Get
            Set
                Me("sv画像品質") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("D")>  _
        Public Property 初期選択ボタン() As String
            Get
                Return CType(Me("初期選択ボタン"),String)
            End Get
            Set
                Me("初期選択ボタン") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ctrl+E")>  _
        Public Property key_閉じる() As Global.System.Windows.Forms.Keys
            Get
                Return CType(Me("key_閉じる"),Global.System.Windows.Forms.Keys)
            End Get
            Set
                Me("key_閉じる") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property 前処理_シャットダウン() As String
            Get
                Return CType(Me("前処理_シャットダウン"),String)
            End Get
            Set
                Me("前処理_シャットダウン") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property 前処理_休止() As String
            Get
                Return CType(Me("前処理_休止"),String)
            End Get
            Set
                Me("前処理_休止") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property 前処理_スタンバイ() As String
            Get
                Return CType(Me("前処理_スタンバイ"),String)
            End Get
            Set
                Me("前処理_スタンバイ") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Delete")>  _
        Public Property key_削除() As Global.System.Windows.Forms.Keys
            Get
                Return CType(Me("key_削除"),Global.System.Windows.Forms.Keys)
            End Get
            Set
                Me("key_削除") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ctrl+A")>  _
        Public Property key_フォルダ作成() As Global.System.Windows.Forms.Keys
            Get
                Return CType(Me("key_フォルダ作成"),Global.System.Windows.Forms.Keys)
            End Get
            Set
                Me("key_フォルダ作成") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ctrl+R")>  _
        Public Property key_名前変更() As Global.System.Windows.Forms.Keys
            Get
                Return CType(Me("key_名前変更"),Global.System.Windows.Forms.Keys)
            End Get
            Set
                Me("key_名前変更") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ctrl+F")>  _
        Public Property key_フォルダ開示() As Global.System.Windows.Forms.Keys
            Get
                Return CType(Me("key_フォルダ開示"),Global.System.Windows.Forms.Keys)
            End Get
            Set
                Me("key_フォルダ開示") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ctrl+Z")>  _
        Public Property key_戻る() As Global.System.Windows.Forms.Keys
            Get
                Return CType(Me("key_戻る"),Global.System.Windows.Forms.Keys)
            End Get
            Set
                Me("key_戻る") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ctrl+G")>  _
        Public Property key_飾り画像() As Global.System.Windows.Forms.Keys
            Get
                Return CType(Me("key_飾り画像"),Global.System.Windows.Forms.Keys)
            End Get
            Set
                Me("key_飾り画像") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property InitialDirectory飾り() As String
            Get
                Return CType(Me("InitialDirectory飾り"),String)
            End Get
            Set
                Me("InitialDirectory飾り") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Escape")>  _
        Public Property key_メニュー() As Global.System.Windows.Forms.Keys
            Get
                Return CType(Me("key_メニュー"),Global.System.Windows.Forms.Keys)
            End Get
            Set
                Me("key_メニュー") = value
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
        Friend ReadOnly Property Settings() As Global.HandBoxLaunch.My.MySettings
            Get
                Return Global.HandBoxLaunch.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
