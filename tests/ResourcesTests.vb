Imports System.Reflection

''' The forms' images, icons and ImageList streams come from each form's embedded .resx, read by
''' InitializeComponent through a ComponentResourceManager; a missing one throws when the form is made.
Public Class ResourcesTests

    <Fact>
    Public Sub TodoFormularioCarregaSeusRecursos()
        BancoTeste.Conectar()
        Dim falhas As New List(Of String)
        For Each t As Type In GetType(frmLogin).Assembly.GetTypes().Where(Function(x) GetType(Form).IsAssignableFrom(x) AndAlso Not x.IsAbstract AndAlso x.GetConstructor(Type.EmptyTypes) IsNot Nothing)
            Try
                CType(Activator.CreateInstance(t), Form).Dispose()
            Catch ex As TargetInvocationException
                falhas.Add(t.Name & ": " & ex.InnerException.GetType().Name & " " & ex.InnerException.Message)
            End Try
        Next
        Assert.Empty(falhas)
    End Sub
End Class
