Namespace peltefen1443_80_WS_EOrder

    ''' <summary>
    ''' Handler signature for the completion event of the asynchronous HelloWorld service call.
    ''' sender is the object raising it, and e carries that call's outcome. Because delegates are
    ''' multicast, several handlers may be attached and each runs in turn. Every delegate below has
    ''' the same shape and pairs with its own call and args type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")> _
    Public Delegate Sub HelloWorldCompletedEventHandler(ByVal sender As Object, ByVal e As HelloWorldCompletedEventArgs)

    ''' <summary>
    ''' Completion handler for the LoadTargetItemDistrict call, taking that call's own args type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")> _
    Public Delegate Sub LoadTargetItemDistrictCompletedEventHandler(ByVal sender As Object, ByVal e As LoadTargetItemDistrictCompletedEventArgs)

    ''' <summary>
    ''' Completion handler for the PermitLAN call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")> _
    Public Delegate Sub PermitLANCompletedEventHandler(ByVal sender As Object, ByVal e As PermitLANCompletedEventArgs)

    ''' <summary>
    ''' Completion handler for the PermitPaper call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")> _
    Public Delegate Sub PermitPaperCompletedEventHandler(ByVal sender As Object, ByVal e As PermitPaperCompletedEventArgs)

    ''' <summary>
    ''' Completion handler for the ArrayTest call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")> _
    Public Delegate Sub ArrayTestCompletedEventHandler(ByVal sender As Object, ByVal e As ArrayTestCompletedEventArgs)

    ''' <summary>
    ''' Completion handler for the ArrayNullTest call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")> _
    Public Delegate Sub ArrayNullTestCompletedEventHandler(ByVal sender As Object, ByVal e As ArrayNullTestCompletedEventArgs)

    ''' <summary>
    ''' Completion handler for Error로그테스트; its name keeps the same mixed-script spelling as its args
    ''' type, so both must be renamed together.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")> _
    Public Delegate Sub Error로그테스트CompletedEventHandler(ByVal sender As Object, ByVal e As Error로그테스트CompletedEventArgs)

    ''' <summary>
    ''' Completion handler for the GuraeAdd call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")> _
    Public Delegate Sub GuraeAddCompletedEventHandler(ByVal sender As Object, ByVal e As GuraeAddCompletedEventArgs)

    ''' <summary>
    ''' Completion handler for the GuraeSearch call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")> _
    Public Delegate Sub GuraeSearchCompletedEventHandler(ByVal sender As Object, ByVal e As GuraeSearchCompletedEventArgs)

    ''' <summary>
    ''' Completion handler for the GuraeSQL call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")> _
    Public Delegate Sub GuraeSQLCompletedEventHandler(ByVal sender As Object, ByVal e As GuraeSQLCompletedEventArgs)

    ''' <summary>
    ''' Completion handler for the ItemAdd call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")> _
    Public Delegate Sub ItemAddCompletedEventHandler(ByVal sender As Object, ByVal e As ItemAddCompletedEventArgs)

    ''' <summary>
    ''' Completion handler for the ItemSearch call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")> _
    Public Delegate Sub ItemSearchCompletedEventHandler(ByVal sender As Object, ByVal e As ItemSearchCompletedEventArgs)

    ''' <summary>
    ''' Completion handler for the ItemSearchPrice call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")> _
    Public Delegate Sub ItemSearchPriceCompletedEventHandler(ByVal sender As Object, ByVal e As ItemSearchPriceCompletedEventArgs)

    ''' <summary>
    ''' Completion handler for the ItemSearchPriceBarcode call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")> _
    Public Delegate Sub ItemSearchPriceBarcodeCompletedEventHandler(ByVal sender As Object, ByVal e As ItemSearchPriceBarcodeCompletedEventArgs)

    ''' <summary>
    ''' Completion handler for the ItemSubSearch call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")> _
    Public Delegate Sub ItemSubSearchCompletedEventHandler(ByVal sender As Object, ByVal e As ItemSubSearchCompletedEventArgs)

    ''' <summary>
    ''' Completion handler for the Bowling call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")> _
    Public Delegate Sub BowlingCompletedEventHandler(ByVal sender As Object, ByVal e As BowlingCompletedEventArgs)

    ''' <summary>
    ''' Completion handler for the BowlingJumsu call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")> _
    Public Delegate Sub BowlingJumsuCompletedEventHandler(ByVal sender As Object, ByVal e As BowlingJumsuCompletedEventArgs)

    ''' <summary>
    ''' Completion handler for the CardSelect call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")> _
    Public Delegate Sub CardSelectCompletedEventHandler(ByVal sender As Object, ByVal e As CardSelectCompletedEventArgs)

    ''' <summary>
    ''' Completion handler for the LoginStr call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")> _
    Public Delegate Sub LoginStrCompletedEventHandler(ByVal sender As Object, ByVal e As LoginStrCompletedEventArgs)

    ''' <summary>
    ''' Completion handler for the CardWork call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")> _
    Public Delegate Sub CardWorkCompletedEventHandler(ByVal sender As Object, ByVal e As CardWorkCompletedEventArgs)

End Namespace
