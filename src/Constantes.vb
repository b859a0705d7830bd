' Constantes de la exportación a Excel (AuditExcelWriter.4.vb): columnas de las vistas de QueryBuilder (Xml),
' celdas y columnas de la plantilla (ConstantesExcel, ExcelRangos) y textos fijos de las celdas (TextoFijas).
Public Class Constantes

    ''' <summary>
    ''' Column names of the QueryBuilder views, grouped by view. Each value equals its constant's
    ''' name, so these strings must match the view's column names exactly.
    ''' </summary>
    Public Class Xml

        ''' <summary>
        ''' Period of service is held as two columns, start (Desde) and end (Hasta).
        ''' </summary>
        Public Class Personal
            Public Const RoacAuditor As String = "RoacAuditor"
            Public Const NifAuditor As String = "NifAuditor"
            Public Const NifOtroPersonal As String = "NifOtroPersonal"
            Public Const NombreApellidosPersona As String = "NombreApellidosPersona"
            Public Const TipoVinculoContractual As String = "TipoVinculoContractual"
            Public Const PrestacionServiciosDesde As String = "PrestacionServiciosDesde"
            Public Const PrestacionServiciosHasta As String = "PrestacionServiciosHasta"
        End Class

        Public Class PersonalGrupo
            Public Const NIFSociedad As String = "NIFSociedad"
        End Class

        Public Class Personal_NoAuditor
            Public Const HorasEstimadasActuacion As String = "HorasEstimadasActuacion"
            Public Const TipoHorasEstimadasActuacion As String = "TipoHorasEstimadasActuacion"
        End Class

        ''' <summary>
        ''' The four Desglose_ columns (NIF, name, link and address) describe each company in the
        ''' network breakdown, alongside the network's own flags and dates.
        ''' </summary>
        Public Class SociedadRed
            Public Const TieneUnaRedPool As String = "TieneUnaRedPool"
            Public Const ExplicacionNoTieneUnaRedPool As String = "ExplicacionNoTieneUnaRedPool"
            Public Const DenominacionlaRedPool As String = "DenominacionlaRedPool"
            Public Const FechaEnvio As String = "FechaEnvio"
            Public Const FechaDeterminacionSociedadRedPool As String = "FechaDeterminacionSociedadRedPool"
            Public Const Desglose_NifSociedades As String = "Desglose_NifSociedades"
            Public Const Desglose_NombreSociedades As String = "Desglose_NombreSociedades"
            Public Const Desglose_VinculoSociedades As String = "Desglose_VinculoSociedades"
            Public Const Desglose_DomicilioSociedades As String = "Desglose_DomicilioSociedades"
        End Class

        ''' <summary>
        ''' Data columns of an international network record; IndiceXyL below gives where each one is
        ''' placed on the sheet.
        ''' </summary>
        Public Class RedInternacional
            Public Const NumeroDelCliente As String = "NumeroDelCliente"
            Public Const Nombre As String = "Nombre"
            Public Const TipoPerdida As String = "TipoPerdida"
            Public Const DomicilioSocial As String = "DomicilioSocial"
            Public Const NumeroDelClienteRInternacional As String = "NumeroDelClienteRInternacional"
            Public Const NombreRI As String = "NombreRI"
            Public Const DomicilioSocialRI As String = "DomicilioSocialRI"
            Public Const TipoDeVinculo As String = "TipoDeVinculo"
            Public Const SistemaControlIdonea As String = "SistemaControlIdonea"
            Public Const DescripcionVinculoProcedimientosAplicados As String = "DescripcionVinculoProcedimientosAplicados"
            Public Const DescripcionMedioUtilizadoIndentificacionRInternacional As String = "DescripcionMedioUtilizadoIndentificacionRInternacional"
            Public Const DescripcionMedioUtilizadoPorRInternactional As String = "DescripcionMedioUtilizadoPorRInternactional"
            Public Const SocializacionRespuesta As String = "SocializacionRespuesta"
            Public Const ValoracionGlobal As String = "ValoracionGlobal"
            Public Const Resumen As String = "Resumen"
            Public Const GeneradoAuditoriaProforma As String = "GeneradoAuditoriaProforma"
            Public Const ListadoEncargosRI As String = "ListadoEncargosRI"
            Public Const ListadoComposicionEncargosIR As String = "ListadoComposicionEncargosIR"
            Public Const FechaPresentacionListadoEncargos As String = "FechaPresentacionListadoEncargos"

            ' Columna (desde 0, A..N) de cada dato en las cuatro filas de un registro
            Public Class IndiceXyL
                ''' <summary>
                ''' Indices restart on each row of the four-row record, so Numero, Numero2 and
                ''' Numero3 are all 0: the suffix names the row, not another column. For example,
                ''' Domicilio = 3 is column D, and TipoPerdida = 13 is column N, the last column.
                ''' </summary>
                Public Const Numero As Integer = 0
                Public Const Nombre As Integer = 1
                Public Const Domicilio As Integer = 3
                Public Const Numero_RI As Integer = 5
                Public Const Nombre_RI As Integer = 6
                Public Const Domicilio_RI As Integer = 8
                Public Const Vinculo As Integer = 10
                Public Const TipoPerdida As Integer = 13
                ''' <summary>
                ''' Second row of the record. Its indices are not contiguous (3, 4, 6, 8…), so each
                ''' datum starts in the column given here, not in the next free one.
                ''' </summary>
                Public Const Numero2 As Integer = 0
                Public Const Nombre2 As Integer = 1
                Public Const SistemaControl As Integer = 3
                Public Const Vinculo2 As Integer = 4
                Public Const Identificacion As Integer = 6
                Public Const RInternacional As Integer = 8
                Public Const SocializacionDeRespuestas As Integer = 10
                Public Const Globablmente As Integer = 11
                Public Const Resumen As Integer = 13
                ''' <summary>
                ''' Third row of the record; CompXSoc and CompXPers share the composition of
                ''' engagements, split by company and by person.
                ''' </summary>
                Public Const Numero3 As Integer = 0
                Public Const Nombre3 As Integer = 1
                Public Const ListadoEncargos As Integer = 3
                Public Const CompXSoc As Integer = 5
                Public Const CompXPers As Integer = 8
                Public Const Presentacion As Integer = 11
            End Class
        End Class

    End Class

    Public Class ConstantesExcel
        ' Celda que se activa antes de proteger la hoja
        Public Const RangoDeActvacion As String = "A1"
        Public Const SociedadRedPunto As String = "A20"
        ' Plantilla de un registro de la red internacional: A18:N21
        Public Const RedInternacionalNumeroNombre As String = "A18"
        Public Const RedInternacionalTipoPerdida As String = "N21"
        Public Const RedInternacionalNumeroDelCliente As String = "A18"

        Public Class Letras
            ''' <summary>
            ''' The letters of the block's first and last columns; appending a row number builds an
            ''' address, for example "A" &amp; 22 gives "A22".
            ''' </summary>
            Public Const NumeroDelClienteRInternacional As String = "A"
            Public Const TipoPerdidaRInternacional As String = "N"
        End Class
    End Class

    Public Class ExcelRangos
        ' Primera fila tras la plantilla de la red internacional
        Public Const UnFilaMas As Integer = 22
    End Class

    Public Class TextoFijas
        Public Const DatosSi As String = "Sí"
        Public Const DatosNo As String = "No"
        ''' <summary>
        ''' Parentesis1 carries its own leading space, so "Nombre" &amp; Parentesis1 &amp; "X" &amp;
        ''' Parentesis2 gives "Nombre (X)".
        ''' </summary>
        Public Const Parentesis1 As String = " ("
        Public Const Parentesis2 As String = ")"
        ''' <summary>
        ''' These texts already end with the opening parenthesis, so only Parentesis2 is needed to
        ''' close them, as in "Grupo 100 (" &amp; "X" &amp; ")".
        ''' </summary>
        Public Const RedInternacionalTipoPerdidaNumerosDe100a199 As String = "Grupo 100 ("
        Public Const RedInternacionalTipoPerdidaNumerosDe200a299 As String = "Grupo 200 ("
    End Class

End Class
