Imports Xunit.Abstractions

<Assembly: TestCollectionOrderer("PROBEGATEWAY.Tests.ByName", "PROBEGATEWAY.Tests")>

''' <summary>Runs the start tests (BuildAndStartTests) first, so they see the program before its link runs, then the rest in name order.</summary>
Public Class ByName
    Implements ITestCollectionOrderer
    Public Function OrderTestCollections(collections As IEnumerable(Of ITestCollection)) As IEnumerable(Of ITestCollection) Implements ITestCollectionOrderer.OrderTestCollections
        Return collections.OrderBy(Function(c) Not c.DisplayName.EndsWith(".BuildAndStartTests")).ThenBy(Function(c) c.DisplayName)
    End Function
End Class
