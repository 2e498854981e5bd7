Imports Microsoft.SqlServer.Dac.Deployment
Imports Microsoft.SqlServer.TransactSql.ScriptDom

Namespace Global.Public.Dac.Samples

    Public Module Utils

        ''' <summary>Contributor arguments as DacFx takes them: key=value pairs joined by ';'.</summary>
        Public Function BuildContributorArguments(ByVal args As Dictionary(Of String, String)) As String
            Return String.Join(";", args.Select(Function(kv) kv.Key & "=" & kv.Value))
        End Function

    End Module

End Namespace

Namespace Global.Public.Dac.Samples.Contributors

    ''' <summary>
    ''' Puts the data and log files of the database an import creates at the paths given as arguments
    ''' (hex text of their UTF-16 bytes, as startModule passes them).
    ''' </summary>
    <ExportDeploymentPlanModifier("Public.Dac.Samples.Contributors.DbCreateDatabaseModifier", "1.0.0.0")> _
    Public Class DbCreateDatabaseModifier
        Inherits DeploymentPlanModifier

        Protected Overrides Sub OnExecute(ByVal context As DeploymentPlanContributorContext)
            Dim mdf As String = Nothing, ldf As String = Nothing
            If Not context.Arguments.TryGetValue("DbCreateDatabaseModifier.MdfFilePath", mdf) Then Return
            If Not context.Arguments.TryGetValue("DbCreateDatabaseModifier.LdfFilePath", ldf) Then Return

            Dim s As DeploymentStep = context.PlanHandle.Head
            While s IsNot Nothing
                Dim createStep = TryCast(s, SqlCreateDatabaseStep)
                If createStep IsNot Nothing Then
                    createStep.Script.Accept(New FilePathSetter(FromHex(mdf), FromHex(ldf)))
                End If
                s = s.Next
            End While
        End Sub

        Private Shared Function FromHex(ByVal hex As String) As String
            Dim bytes(hex.Length \ 2 - 1) As Byte
            For i = 0 To bytes.Length - 1
                bytes(i) = System.Convert.ToByte(hex.Substring(i * 2, 2), 16)
            Next
            Return System.Text.Encoding.Unicode.GetString(bytes)
        End Function

        Private Class FilePathSetter
            Inherits TSqlFragmentVisitor

            Private ReadOnly mdf As String, ldf As String

            Public Sub New(ByVal mdf As String, ByVal ldf As String)
                Me.mdf = mdf
                Me.ldf = ldf
            End Sub

            Public Overrides Sub ExplicitVisit(ByVal node As CreateDatabaseStatement)
                If node.FileGroups.Count = 0 Then node.FileGroups.Add(New FileGroupDefinition)
                SetFile(node.FileGroups(0).FileDeclarations, node.DatabaseName.Value & "_Data", mdf)
                SetFile(node.LogOn, node.DatabaseName.Value & "_Log", ldf)
            End Sub

            Private Shared Sub SetFile(ByVal files As IList(Of FileDeclaration), ByVal name As String, ByVal path As String)
                If files.Count = 0 Then
                    Dim decl As New FileDeclaration With {.IsPrimary = False}
                    decl.Options.Add(New NameFileDeclarationOption With {.LogicalFileName = New IdentifierOrValueExpression With {.Identifier = New Identifier With {.Value = name}}, .OptionKind = FileDeclarationOptionKind.Name})
                    files.Add(decl)
                End If
                Dim fileName = files(0).Options.OfType(Of FileNameFileDeclarationOption).FirstOrDefault()
                If fileName Is Nothing Then
                    fileName = New FileNameFileDeclarationOption With {.OptionKind = FileDeclarationOptionKind.FileName}
                    files(0).Options.Add(fileName)
                End If
                fileName.OSFileName = New StringLiteral With {.Value = path, .IsNational = True}
            End Sub
        End Class

    End Class

End Namespace
