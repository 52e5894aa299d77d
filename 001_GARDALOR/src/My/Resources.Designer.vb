Option Strict On
Option Explicit On

Namespace My.Resources

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("GARDALOR.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Core367() As String
            Get
                Return ResourceManager.GetString("Core367")
            End Get
        End Property

        Friend ReadOnly Property DisplayTextBuchungsArtForderungsaenderung() As String
            Get
                Return ResourceManager.GetString("DisplayTextBuchungsArtForderungsaenderung")
            End Get
        End Property

        Friend ReadOnly Property DisplayTextBuchungsArtUnverzinslicheKosten() As String
            Get
                Return ResourceManager.GetString("DisplayTextBuchungsArtUnverzinslicheKosten")
            End Get
        End Property

        Friend ReadOnly Property DisplayTextBuchungsArtVerzinslicheKosten() As String
            Get
                Return ResourceManager.GetString("DisplayTextBuchungsArtVerzinslicheKosten")
            End Get
        End Property

        Friend ReadOnly Property DisplayTextBuchungsArtZahlung() As String
            Get
                Return ResourceManager.GetString("DisplayTextBuchungsArtZahlung")
            End Get
        End Property

        Friend ReadOnly Property DisplayTextBuchungsArtZahlungAufHF() As String
            Get
                Return ResourceManager.GetString("DisplayTextBuchungsArtZahlungAufHF")
            End Get
        End Property

        Friend ReadOnly Property DisplayTextBuchungsArtZinsaenderung() As String
            Get
                Return ResourceManager.GetString("DisplayTextBuchungsArtZinsaenderung")
            End Get
        End Property

        Friend ReadOnly Property DisplayTextBuchungsArtZinsenHFManuell() As String
            Get
                Return ResourceManager.GetString("DisplayTextBuchungsArtZinsenHFManuell")
            End Get
        End Property

        Friend ReadOnly Property DisplayTextBuchungsArtZinsenKostenManuell() As String
            Get
                Return ResourceManager.GetString("DisplayTextBuchungsArtZinsenKostenManuell")
            End Get
        End Property
    End Module
End Namespace
