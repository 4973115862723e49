Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace eStockOnlineActivation
    
    ''' <summary>
    ''' Each delegate follows the standard .NET event shape: a sender plus one typed arguments
    ''' object. Each is tied to exactly one arguments type, so a handler's second parameter must be
    ''' that specific type. The GeneratedCode attribute marks these declarations as the web
    ''' reference tool's output. Regenerating the reference rewrites this file, so hand edits here
    ''' do not survive and belong in a separate file.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub ActivationNewCompletedEventHandler(ByVal sender As Object, ByVal e As ActivationNewCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub CallActivationCompletedEventHandler(ByVal sender As Object, ByVal e As CallActivationCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub DeActivationCompletedEventHandler(ByVal sender As Object, ByVal e As DeActivationCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub DecryptOrderCodeCompletedEventHandler(ByVal sender As Object, ByVal e As DecryptOrderCodeCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub EncryptMD5CompletedEventHandler(ByVal sender As Object, ByVal e As EncryptMD5CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub EncryptOrderCodeCompletedEventHandler(ByVal sender As Object, ByVal e As EncryptOrderCodeCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GenerateActivationCodeCompletedEventHandler(ByVal sender As Object, ByVal e As GenerateActivationCodeCompletedEventArgs)
    
    ''' <summary>
    ''' This New variant is its own delegate with its own arguments type, not an overload of the one
    ''' above. A handler written for the GenerateActivationCode arguments cannot be attached where
    ''' this type is expected, and the reverse also holds.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GenerateActivationCodeNewCompletedEventHandler(ByVal sender As Object, ByVal e As GenerateActivationCodeNewCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GenerateMobileActivationCodeCompletedEventHandler(ByVal sender As Object, ByVal e As GenerateMobileActivationCodeCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GenerateModuleCodeCompletedEventHandler(ByVal sender As Object, ByVal e As GenerateModuleCodeCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GenerateModuleCodeUsingProductSerialNumberCompletedEventHandler(ByVal sender As Object, ByVal e As GenerateModuleCodeUsingProductSerialNumberCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetActivatedActivationCodeCompletedEventHandler(ByVal sender As Object, ByVal e As GetActivatedActivationCodeCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetActivationRecordByProductIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetActivationRecordByProductIDCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetActivationRecordCompletedEventHandler(ByVal sender As Object, ByVal e As GetActivationRecordCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetCustomerRecordByProductSerialCompletedEventHandler(ByVal sender As Object, ByVal e As GetCustomerRecordByProductSerialCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetCustomerRecordCompletedEventHandler(ByVal sender As Object, ByVal e As GetCustomerRecordCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetInstalledCountCompletedEventHandler(ByVal sender As Object, ByVal e As GetInstalledCountCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetMemberRecordCompletedEventHandler(ByVal sender As Object, ByVal e As GetMemberRecordCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetOrderQtyCompletedEventHandler(ByVal sender As Object, ByVal e As GetOrderQtyCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetPackageModuleByProductSerialCompletedEventHandler(ByVal sender As Object, ByVal e As GetPackageModuleByProductSerialCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetPurchasedSummaryCompletedEventHandler(ByVal sender As Object, ByVal e As GetPurchasedSummaryCompletedEventArgs)
    
    ''' <summary>
    ''' GetPurchasedSummaryNew is a separate delegate with a separate arguments type from
    ''' GetPurchasedSummary. Switching a caller between the two means changing the handler's
    ''' parameter type too.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub GetPurchasedSummaryNewCompletedEventHandler(ByVal sender As Object, ByVal e As GetPurchasedSummaryNewCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub InsertCustomerRecordByProductSerialCompletedEventHandler(ByVal sender As Object, ByVal e As InsertCustomerRecordByProductSerialCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub InsertCustomerRecordCompletedEventHandler(ByVal sender As Object, ByVal e As InsertCustomerRecordCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub IsActivationCodeCorrectGenCompletedEventHandler(ByVal sender As Object, ByVal e As IsActivationCodeCorrectGenCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub IsEmailAlreadyRegisterCompletedEventHandler(ByVal sender As Object, ByVal e As IsEmailAlreadyRegisterCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub IsValidProductSerialNumberAlreadyActivatedCompletedEventHandler(ByVal sender As Object, ByVal e As IsValidProductSerialNumberAlreadyActivatedCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub IsValidProductSerialNumberByEmailCompletedEventHandler(ByVal sender As Object, ByVal e As IsValidProductSerialNumberByEmailCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub IsValidProductSerialNumberCompletedEventHandler(ByVal sender As Object, ByVal e As IsValidProductSerialNumberCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub IsValidWebCredentialCompletedEventHandler(ByVal sender As Object, ByVal e As IsValidWebCredentialCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub PreGenProductSerialNumberCompletedEventHandler(ByVal sender As Object, ByVal e As PreGenProductSerialNumberCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub SaveActivationCodeCompletedEventHandler(ByVal sender As Object, ByVal e As SaveActivationCodeCompletedEventArgs)
    
    ''' <summary>
    ''' SaveActivationCodeNew and SaveActivationCode are distinct delegates bound to distinct
    ''' arguments types. A handler for one does not fit the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub SaveActivationCodeNewCompletedEventHandler(ByVal sender As Object, ByVal e As SaveActivationCodeNewCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub SaveModuleCompletedEventHandler(ByVal sender As Object, ByVal e As SaveModuleCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub SavePDAActivationCodeCompletedEventHandler(ByVal sender As Object, ByVal e As SavePDAActivationCodeCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.17929")>  _
    Public Delegate Sub UserAuthenticationCompletedEventHandler(ByVal sender As Object, ByVal e As UserAuthenticationCompletedEventArgs)
    
End Namespace
