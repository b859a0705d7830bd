'------------------------------------------------------------------------------
' Código generado a partir de Resources.resx: recursos de cadena fuertemente tipados.
'------------------------------------------------------------------------------
Option Strict On
Option Explicit On

Namespace My.Resources

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("App.Controls.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property TituloFuente() As String
            Get
                Return ResourceManager.GetString("TituloFuente")
            End Get
        End Property

        Friend ReadOnly Property TituloNombre() As String
            Get
                Return ResourceManager.GetString("TituloNombre")
            End Get
        End Property

        Friend ReadOnly Property TituloTitulo() As String
            Get
                Return ResourceManager.GetString("TituloTitulo")
            End Get
        End Property

        Friend ReadOnly Property MensajesFuente() As String
            Get
                Return ResourceManager.GetString("MensajesFuente")
            End Get
        End Property

        Friend ReadOnly Property MensajesNombre() As String
            Get
                Return ResourceManager.GetString("MensajesNombre")
            End Get
        End Property

        Friend ReadOnly Property LabelHoras() As String
            Get
                Return ResourceManager.GetString("LabelHoras")
            End Get
        End Property

        Friend ReadOnly Property LabelImporte() As String
            Get
                Return ResourceManager.GetString("LabelImporte")
            End Get
        End Property

        Friend ReadOnly Property tituloCampoFuente() As String
            Get
                Return ResourceManager.GetString("tituloCampoFuente")
            End Get
        End Property

        Friend ReadOnly Property EtiquetaImpoteNombre() As String
            Get
                Return ResourceManager.GetString("EtiquetaImpoteNombre")
            End Get
        End Property

        Friend ReadOnly Property CEtiquetaImporteTexto() As String
            Get
                Return ResourceManager.GetString("CEtiquetaImporteTexto")
            End Get
        End Property

        Friend ReadOnly Property EtiquetaHorasNombre() As String
            Get
                Return ResourceManager.GetString("EtiquetaHorasNombre")
            End Get
        End Property

        Friend ReadOnly Property EtiquetaHorasTexto() As String
            Get
                Return ResourceManager.GetString("EtiquetaHorasTexto")
            End Get
        End Property

        Friend ReadOnly Property ListviewNombre() As String
            Get
                Return ResourceManager.GetString("ListviewNombre")
            End Get
        End Property

        Friend ReadOnly Property ListviewTitulo() As String
            Get
                Return ResourceManager.GetString("ListviewTitulo")
            End Get
        End Property

        Friend ReadOnly Property UserControl() As String
            Get
                Return ResourceManager.GetString("UserControl")
            End Get
        End Property

    End Module
End Namespace
