''' <summary>
''' The analytic meter movement report: one line per meter removed (-1) or installed (+1) by a
''' service order, under the cab_retrato.rpt header, totalling the quantity.
''' </summary>
Public Class relSaldoMedidor
    Inherits CrystalDecisions.CrystalReports.Engine.ReportDocument

    Public Sub New()
        Subreports.Add("cab_retrato.rpt", New CrystalDecisions.CrystalReports.Engine.ReportDocument)
        Campos = {{"data_referencia", "Data"}, {"sequencia_os", "OS"}, {"numero", "Medidor"}, {"descricao_tipo_medidor", "Tipo de Medidor"},
                  {"tipo_fase", "Fase"}, {"situacao", "Situação"}, {"descricao_fabricante", "Fabricante"}, {"quantidade", "Quantidade"}}
        CampoTotal = "quantidade"
    End Sub

End Class
