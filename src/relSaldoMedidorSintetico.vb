''' <summary>
''' The summary meter balance report: the count of meters per group, meter type, phase, voltage
''' and situation, under the cab_retrato.rpt header, totalling the quantity.
''' </summary>
Public Class relSaldoMedidorSintetico
    Inherits CrystalDecisions.CrystalReports.Engine.ReportDocument

    Public Sub New()
        Subreports.Add("cab_retrato.rpt", New CrystalDecisions.CrystalReports.Engine.ReportDocument)
        Campos = {{"regiao", "Região"}, {"grupo", "Grupo"}, {"descricao_tipo_medidor", "Tipo de Medidor"}, {"tipo_fase", "Fase"},
                  {"tensao", "Tensão"}, {"situacao", "Situação"}, {"quantidade", "Quantidade"}}
        CampoTotal = "quantidade"
    End Sub

End Class
