' Nombres auxiliares de la hoja de coauditorías y de facturación por entidad auditada (AuditExcelWriter.5.vb):
' columnas de las vistas de QueryBuilder y textos que se escriben en las celdas.
Namespace Global

    Public Module cAux

        Public Class fcAux
            Public Const NIF As String = "NIF"
            Public Const RazonSocial As String = "RazonSocial"
            Public Const RazonSocialResumen As String = "RazonSocialResumen"
            Public Const itemMotivoSustitucion As String = "MotivoSustitucion"
            Public Const ROAC As String = "ROAC"
            Public Const NombreApellidos As String = "NombreApellidos"
            ' Tipo de trabajo; con Honorarios u HorasTrabajo detrás, nombre de la columna
            Public Const Local As String = "Local"
            Public Const Internacional As String = "Internacional"
            Public Const Estimacion As String = "Estimacion"
            Public Const Honorarios As String = "Honorarios"
            Public Const HorasTrabajo As String = "HorasTrabajo"
            Public Const AbreParentesis As String = "("
        End Class

    End Module

End Namespace
