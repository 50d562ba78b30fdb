' Stand-in for the generator vendor's edit form controller (Deklarit.Practices.CompositeUI.
' Controllers.FormControllerBase): Update saves the form's record through the subclass's DoUpdate,
' tells the form that its record is saved (ResumeBindingPostUpdate, unless it was deleted) and
' publishes the component's update topic, so that its lists fill again; a refused save is shown to
' the user and gives False.
Imports System.Windows.Forms
Imports Microsoft.Practices.CompositeUI
Imports Deklarit.Practices.CompositeUI.WorkItems

Namespace Deklarit.Practices.CompositeUI.Controllers

    Public MustInherit Class FormControllerBase
        Inherits Controller

        ''' <summary>Writes the pending changes of the form's data set to the data store.</summary>
        Public MustOverride Sub DoUpdate()

        ''' <summary>Saves the record that userControl edits; True when it was saved.</summary>
        Public Function Update(ByVal userControl As Object) As Boolean
            Dim owner As Control = TryCast(userControl, Control)
            Dim formWorkItem As FormWorkItemBase = TryCast(WorkItem, FormWorkItemBase)
            Try
                ' A record that Save and new started refuses a required column left empty here.
                If formWorkItem IsNot Nothing Then DataSetUtil.RequireAwaitedValues(formWorkItem.DataSet)
                DoUpdate()
            Catch ex As System.Exception
                MessageBox.Show(owner, ex.Message, If(owner IsNot Nothing, owner.Text, ""), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End Try

            ' A deleted record leaves no row to resume the form's binding on.
            Dim formControl As IBusinessComponentUserControl = TryCast(userControl, IBusinessComponentUserControl)
            Dim saved As DataTable = If(formWorkItem IsNot Nothing, DataSetUtil.GetRootTable(formWorkItem.DataSet), Nothing)
            If formControl IsNot Nothing AndAlso (saved Is Nothing OrElse saved.Rows.Count > 0) Then formControl.ResumeBindingPostUpdate()

            If formWorkItem IsNot Nothing AndAlso formWorkItem.RootForm IsNot Nothing Then
                Dim form As FormDefinition = formWorkItem.RootForm
                WorkItem.EventTopics(form.UpdatedTopic).Fire(Me, New ComponentEventArgs(form.Name, formWorkItem.DataSet))
            End If
            Return True
        End Function

    End Class

End Namespace
