' Constantes globales de la importación desde Excel (AuditExcelWriter.7.vb): hojas del libro, cabeceras
' de sus columnas (la primera fila de cada hoja) y textos del registro de errores.
Namespace Global

    ''' <summary>
    ''' As a Module in the Global namespace, its constants can be used unqualified from any file of
    ''' the project.
    ''' </summary>
    Public Module cGlobales

        ' Textos
        Public Const GAPR_ValidacionAplicabilidad As String = "Validando la aplicabilidad: "
        ''' <summary>
        ''' Text for the case where a sheet has fewer columns than are read from it.
        ''' </summary>
        Public Const gs_ERROR_INDEX_EXCEPTION As String = "Error de índice: faltan columnas en la hoja"
        Public Const gs_ERROR_VALORES_OBJETO_NO_RECONOCIDO As String = "Valores de objeto no reconocidos"
        ''' <summary>
        ''' A single-character separator kept as a String constant, so it concatenates directly with
        ''' other texts.
        ''' </summary>
        Public Const gs_SEPARADOR As String = ";"
        Public Const gs_STRING_SIN_COMILLAS As String = ""
        Public Const gs_VAL_APLI_CAPITULO_NO_PREVISTO As String = "Capítulo no previsto"
        ''' <summary>
        ''' GAPR_ValidacionAplicabilidad ends in ": ", so appending one of these details gives a
        ''' full line, e.g. "Validando la aplicabilidad: Capítulo no previsto".
        ''' </summary>
        Public Const gs_VAL_APLI_NO_LIMITE_JORNADA As String = "No se ha indicado el límite de jornada"

        ' Hojas
        Public Const gs_APLICABILIDAD As String = "Aplicabilidad"
        ''' <summary>
        ''' The two applicability sheet names differ only by the " Privado" suffix.
        ''' </summary>
        Public Const gc_HOJA_APLICABILIDAD_PRIVADO As String = "Aplicabilidad Privado"
        Public Const gs_HOJA_VARIABLES_DE_APLICABILIDAD As String = "Variables de Aplicabilidad"
        Public Const gs_HOJA_ACCIONES As String = "Acciones"
        Public Const gs_HOJA_TASAS_DE_ACTIVIDAD As String = "Tasas de Actividad"
        ''' <summary>
        ''' Each of these sheets has its own header group below, whose texts must match that sheet's
        ''' first row.
        ''' </summary>
        Public Const gs_HOJA_DESCRIPTORES As String = "Descriptores"

        ' Hoja de aplicabilidad privada: cabeceras de columna
        Public Const gc_APLICAB_PRIVADO_CONCEPTO As String = "CONCEPTO"
        ''' <summary>
        ''' Besides CONCEPTO, ESCENARIO, GRAVED, ID and UNIDAD, which it shares with the public
        ''' sheet, the private sheet has the two competitor columns; the public sheet has
        ''' PERIODO_DESDE instead.
        ''' </summary>
        Public Const gc_APLICAB_PRIVADO_ESCENARIO As String = "ESCENARIO"
        Public Const gc_APLICAB_PRIVADO_GRAVED As String = "GRAVED"
        Public Const gc_APLICAB_PRIVADO_ID As String = "ID"
        Public Const gc_APLICAB_PRIVADO_MAX_COMPETIDORES As String = "MAX_COMPETIDORES"
        Public Const gc_APLICAB_PRIVADO_NUM_COMPETIDORES As String = "NUM_COMPETIDORES"
        Public Const gc_APLICAB_PRIVADO_UNIDAD As String = "UNIDAD"

        ' Hoja de aplicabilidad: cabeceras de columna
        Public Const gc_APLICAB_CONCEPTO As String = "CONCEPTO"
        ''' <summary>
        ''' Values repeated in another group are still separate constants, so each use names the
        ''' sheet it reads.
        ''' </summary>
        Public Const gc_APLICAB_ESCENARIO As String = "ESCENARIO"
        Public Const gc_APLICAB_GRAVED As String = "GRAVED"
        Public Const gc_APLICAB_ID As String = "ID"
        Public Const gc_APLICAB_PERIODO_DESDE As String = "PERIODO_DESDE"
        Public Const gc_APLICAB_UNIDAD As String = "UNIDAD"

        ' Hoja de variables de aplicabilidad: cabeceras de columna
        Public Const gc_VAR_APLICABI_CODIGO_PC As String = "CODIGO_PC"
        ''' <summary>
        ''' PC and PSE each have a code column; PC is also split by outsourcing and PSE by public
        ''' versus private charitable, with PC data and PSE social (Acciones) in other columns.
        ''' </summary>
        Public Const gc_VAR_APLICABI_CODIGO_PSE As String = "CODIGO_PSE"
        Public Const gc_VAR_APLICABI_COEFICIENTE As String = "COEFICIENTE"
        Public Const gc_VAR_APLICABI_DATOS_PC As String = "DATOS_PC"
        Public Const gc_VAR_APLICABI_PC_NO_TERCERIZADA As String = "PC_NO_TERCERIZADA"
        Public Const gc_VAR_APLICABI_PC_TERCERIZADA As String = "PC_TERCERIZADA"
        Public Const gc_VAR_APLICABI_PSE_PRIVADA_BENEFICA As String = "PSE_PRIVADA_BENEFICA"
        Public Const gc_VAR_APLICABI_PSE_PUBLICA As String = "PSE_PUBLICA"
        Public Const gc_VAR_APLICABI_TIPO_CATEGORIA As String = "TIPO_CATEGORIA"

        ' Hoja de acciones: cabeceras de columna
        Public Const gc_ACC_ACTIVAR_CAP_SS As String = "ACTIVAR_CAP_SS"
        ''' <summary>
        ''' The Acciones headers are listed alphabetically, which is why TEXTO10 sits between TEXTO1
        ''' and TEXTO2; their order here says nothing about column positions.
        ''' </summary>
        Public Const gc_ACC_ACTIVO As String = "ACTIVO"
        Public Const gc_ACC_CAPITULO As String = "CAPITULO"
        Public Const gc_ACC_COEFICIENTE1 As String = "COEFICIENTE1"
        Public Const gc_ACC_COEFICIENTE2 As String = "COEFICIENTE2"
        Public Const gc_ACC_DESCRIPCION As String = "DESCRIPCION"
        Public Const gc_ACC_FECHA_ALTA As String = "FECHA_ALTA"
        Public Const gc_ACC_FECHA_FIN As String = "FECHA_FIN"
        Public Const gc_ACC_FECHA_INICIO As String = "FECHA_INICIO"
        Public Const gc_ACC_HIP_CREACION As String = "HIP_CREACION"
        Public Const gc_ACC_HIP_IRPF As String = "HIP_IRPF"
        Public Const gc_ACC_IMPL_PROD As String = "IMPL_PROD"
        ''' <summary>
        ''' Numbered families: IMPORTE1 to 3, LIMITE1 to 4, PORCENTAJE1 and 2, TASA1 to 3 and TEXTO1
        ''' to 10, each a separate column.
        ''' </summary>
        Public Const gc_ACC_IMPORTE1 As String = "IMPORTE1"
        Public Const gc_ACC_IMPORTE2 As String = "IMPORTE2"
        Public Const gc_ACC_IMPORTE3 As String = "IMPORTE3"
        Public Const gc_ACC_LIMITE1 As String = "LIMITE1"
        Public Const gc_ACC_LIMITE2 As String = "LIMITE2"
        Public Const gc_ACC_LIMITE3 As String = "LIMITE3"
        Public Const gc_ACC_LIMITE4 As String = "LIMITE4"
        Public Const gc_ACC_MAT_DATO0 As String = "MAT_DATO0"
        Public Const gc_ACC_NIVEL As String = "NIVEL"
        Public Const gc_ACC_NO_RECURR_SE As String = "NO_RECURR_SE"
        Public Const gc_ACC_OG_DTO_PREC As String = "OG_DTO_PREC"
        Public Const gc_ACC_OG_PERIODO_CREACION As String = "OG_PERIODO_CREACION"
        Public Const gc_ACC_ORIGEN_INFORM As String = "ORIGEN_INFORM"
        Public Const gc_ACC_PC_PSE_SOCIAL As String = "PC_PSE_SOCIAL"
        Public Const gc_ACC_PORCENTAJE1 As String = "PORCENTAJE1"
        Public Const gc_ACC_PORCENTAJE2 As String = "PORCENTAJE2"
        Public Const gc_ACC_PO_INFRA As String = "PO_INFRA"
        Public Const gc_ACC_PRIMER_PASO As String = "PRIMER_PASO"
        Public Const gc_ACC_PRIORIDAD As String = "PRIORIDAD"
        Public Const gc_ACC_RECUR_DINS As String = "RECUR_DINS"
        Public Const gc_ACC_SOBRE_BASE_CAP6 As String = "SOBRE_BASE_CAP6"
        Public Const gc_ACC_TASA1 As String = "TASA1"
        Public Const gc_ACC_TASA2 As String = "TASA2"
        Public Const gc_ACC_TASA3 As String = "TASA3"
        Public Const gc_ACC_TEXTO1 As String = "TEXTO1"
        Public Const gc_ACC_TEXTO10 As String = "TEXTO10"
        Public Const gc_ACC_TEXTO2 As String = "TEXTO2"
        Public Const gc_ACC_TEXTO3 As String = "TEXTO3"
        Public Const gc_ACC_TEXTO4 As String = "TEXTO4"
        Public Const gc_ACC_TEXTO5 As String = "TEXTO5"
        Public Const gc_ACC_TEXTO6 As String = "TEXTO6"
        Public Const gc_ACC_TEXTO7 As String = "TEXTO7"
        Public Const gc_ACC_TEXTO8 As String = "TEXTO8"
        Public Const gc_ACC_TEXTO9 As String = "TEXTO9"
        Public Const gc_ACC_TIPO_REGISTRO As String = "TIPO_REGISTRO"

        ' Hoja de tasas de actividad: cabeceras de columna
        Public Const gc_TASA_ACTI_COEFICIENTE As String = "COEFICIENTE"
        ''' <summary>
        ''' The activity-rate sheet reuses the texts COEFICIENTE, PORCENTAJE1 and 2 and TASA1 to 3
        ''' from Acciones, plus its own ID.
        ''' </summary>
        Public Const gc_TASA_ACTI_ID As String = "ID"
        Public Const gc_TASA_ACTI_PORCENTAJE1 As String = "PORCENTAJE1"
        Public Const gc_TASA_ACTI_PORCENTAJE2 As String = "PORCENTAJE2"
        Public Const gc_TASA_ACTI_TASA1 As String = "TASA1"
        Public Const gc_TASA_ACTI_TASA2 As String = "TASA2"
        Public Const gc_TASA_ACTI_TASA3 As String = "TASA3"

        ' Hoja de descriptores: cabeceras de columna
        Public Const gc_DESCRIPTOR_CALCULADO As String = "CALCULADO"
        ''' <summary>
        ''' Descriptor headers; PORCEN_RENTA, PORCEN_PATRIMO and PORCEN_OTRO each sit beside a base
        ''' column (RENTA, PATRIMONIO, OTRO_CONCEPTO).
        ''' </summary>
        Public Const gc_DESCRIPTOR_CLASE As String = "CLASE"
        Public Const gc_DESCRIPTOR_ID As String = "ID"
        Public Const gc_DESCRIPTOR_NOMBRE As String = "NOMBRE"
        Public Const gc_DESCRIPTOR_OTRO_CONCEPTO As String = "OTRO_CONCEPTO"
        Public Const gc_DESCRIPTOR_PATRIMONIO As String = "PATRIMONIO"
        Public Const gc_DESCRIPTOR_PORCEN_OTRO As String = "PORCEN_OTRO"
        Public Const gc_DESCRIPTOR_PORCEN_PATRIMO As String = "PORCEN_PATRIMO"
        Public Const gc_DESCRIPTOR_PORCEN_RENTA As String = "PORCEN_RENTA"
        Public Const gc_DESCRIPTOR_RENDIMIENTO As String = "RENDIMIENTO"
        Public Const gc_DESCRIPTOR_RENTA As String = "RENTA"
        Public Const gc_DESCRIPTOR_TABLA As String = "TABLA"
        ''' <summary>
        ''' TIPO, CLASE and TABLA are separate columns with no shared prefix with the rest, so each
        ''' is looked up on its own.
        ''' </summary>
        Public Const gc_DESCRIPTOR_TIPO As String = "TIPO"

    End Module

End Namespace
