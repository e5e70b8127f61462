Imports Xunit.Abstractions

<Assembly: TestCollectionOrderer("PROBEGATEWAY.Tests.ByName", "PROBEGATEWAY.Tests")>

''' <summary>Runs the test classes in name order: the start tests (BuildAndStart...) see the program before its link runs.</summary>
Public Class ByName
    Implements ITestCollectionOrderer
    Public Function OrderTestCollections(collections As IEnumerable(Of ITestCollection)) As IEnumerable(Of ITestCollection) Implements ITestCollectionOrderer.OrderTestCollections
        Return collections.OrderBy(Function(c) c.DisplayName)
    End Function
End Class
