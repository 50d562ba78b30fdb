' Two controllers back the status screens and have no links to child entities. The form controller
' keeps its dataset in State under "InstanceDataSet" and saves it through the status adapter. The
' work-with controller loads rows by the "StatusID" entry of a dictionary.
Imports Deklarit.Practices.CompositeUI.WorkItems
Imports Deklarit.Practices.CompositeUI

Namespace Controllers

	Public Class xStatusController
		Inherits Deklarit.Practices.CompositeUI.Controllers.FormControllerBase

		''' <summary>
		''' Backed by State, so the dataset must be stored there before DoUpdate reads it.
		''' </summary>
		Public Property DataSet() As ZenlaRix.xStatusDataSet
			Get
				Return CType(Me.State("InstanceDataSet"), ZenlaRix.xStatusDataSet)
			End Get
			Set(ByVal Value As ZenlaRix.xStatusDataSet)
				Me.State("InstanceDataSet") = Value
			End Set
		End Property

		Public ReadOnly Property xStatusWorkItem() As NetAdvantage.WorkItems.xStatusWorkItem
			Get
				Return CType(Me.WorkItem, NetAdvantage.WorkItems.xStatusWorkItem)
			End Get
		End Property

		''' <summary>
		''' Passes the stored dataset to the status adapter's Update.
		''' </summary>
		Public Overrides Sub DoUpdate()
			ZenlaRix.DataAdapterFactory.GetxStatusDataAdapter().Update(Me.DataSet)
		End Sub

		Public ReadOnly Property xStatusFormDefinition() As FormDefinition
			Get
				Return Me.xStatusWorkItem.xStatus
			End Get
		End Property

	End Class

	Public Class xStatusWorkWithController
		Inherits Deklarit.Practices.CompositeUI.Controllers.WorkWithControllerBase(Of NetAdvantage.WorkItems.xStatusWorkItem, ZenlaRix.xStatusDataSet)

		Public KeysRow As ZenlaRix.xStatusDataSet.xStatusRow

		Public Overrides Sub Fill(ByVal dataSet As System.Data.DataSet, ByVal row As System.Collections.Generic.IDictionary(Of System.String, System.Object))
			' A missing "StatusID" key throws KeyNotFoundException. A value that cannot convert to
			' Long throws InvalidCastException.
			ZenlaRix.DataAdapterFactory.GetxStatusDataAdapter().Fill(CType(dataSet, ZenlaRix.xStatusDataSet), CType(row("StatusID"), Long))
		End Sub

	End Class

End Namespace
