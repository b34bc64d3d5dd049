Option Strict On
Option Explicit On


Namespace My.Resources
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '<summary>
        '  Returns the cached ResourceManager instance used by this class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("AkWarmCalc.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '<summary>
        '  Overrides the current thread's CurrentUICulture property for all
        '  resource lookups using this strongly typed resource class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property
        
        Friend ReadOnly Property rt_assumed_comply() As String
            Get
                Return ResourceManager.GetString("rt_assumed_comply", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property vent_warning() As String
            Get
                Return ResourceManager.GetString("vent_warning", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property warn_clg_flr_imbal() As String
            Get
                Return ResourceManager.GetString("warn_clg_flr_imbal", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property warn_clg_ht_no_garage() As String
            Get
                Return ResourceManager.GetString("warn_clg_ht_no_garage", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property warn_clg_ht_w_garage() As String
            Get
                Return ResourceManager.GetString("warn_clg_ht_w_garage", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property warn_no_ceiling() As String
            Get
                Return ResourceManager.GetString("warn_no_ceiling", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property warn_perim_ctr_count() As String
            Get
                Return ResourceManager.GetString("warn_perim_ctr_count", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property warn_shell_flr_ratio() As String
            Get
                Return ResourceManager.GetString("warn_shell_flr_ratio", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property warn_sky_clg_ratio() As String
            Get
                Return ResourceManager.GetString("warn_sky_clg_ratio", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property warn_win_wall_ratio() As String
            Get
                Return ResourceManager.GetString("warn_win_wall_ratio", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
