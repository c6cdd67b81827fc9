' Stand-in for PerpetuumSoft.Reporting.MSChart.MSChartSupport (PerpetuumSoft's chart support component):
' frmMain only declares and creates it, so it is a plain component here.
Imports System.ComponentModel

Namespace PerpetuumSoft.Reporting.MSChart

    Public Class MSChartSupport
        Inherits Component

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            MyBase.New()
            If container IsNot Nothing Then container.Add(Me)
        End Sub

    End Class

End Namespace
