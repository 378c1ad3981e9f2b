Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' Each delegate in this file is the handler type for one web service operation's Completed
''' event, raised when the matching asynchronous call finishes. Changing a signature breaks
''' every handler attached to that event. This file is tool-generated, so regenerating the proxy
''' replaces any hand edits here.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub GetSupplierListCompletedEventHandler(ByVal sender As Object, ByVal e As GetSupplierListCompletedEventArgs)

''' <summary>
''' Sender is typed Object, so a handler must cast it to the proxy type before calling back into it.
''' The e parameter's type is specific to SQLQuest, so only handlers declared for that type fit this
''' delegate directly.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub SQLQuestCompletedEventHandler(ByVal sender As Object, ByVal e As SQLQuestCompletedEventArgs)

''' <summary>
''' CheckStructure and the AsStringArray form below have the same parameter shape but different
''' event-argument types. They are separate delegate types, and a variable of one cannot hold the
''' other without wrapping it in a new delegate.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub CheckStructureCompletedEventHandler(ByVal sender As Object, ByVal e As CheckStructureCompletedEventArgs)

''' <summary>
''' Code that switches from CheckStructure to its string-array call must also change the handler's e
''' parameter to this type. Otherwise the AddHandler wiring no longer matches.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub CheckStructureAsStringArrayCompletedEventHandler(ByVal sender As Object, ByVal e As CheckStructureAsStringArrayCompletedEventArgs)

''' <summary>
''' ResolveInvCompound, RegisterInvCompound and InsertInvCompound each have their own delegate and
''' argument types. A handler written for one of them does not fit the other two as written.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub ResolveInvCompoundCompletedEventHandler(ByVal sender As Object, ByVal e As ResolveInvCompoundCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub RegisterInvCompoundCompletedEventHandler(ByVal sender As Object, ByVal e As RegisterInvCompoundCompletedEventArgs)

''' <summary>
''' Renaming or removing this delegate breaks every declaration, field or AddHandler statement that
''' names InsertInvCompoundCompletedEventHandler.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub InsertInvCompoundCompletedEventHandler(ByVal sender As Object, ByVal e As InsertInvCompoundCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub HelloWorldCompletedEventHandler(ByVal sender As Object, ByVal e As HelloWorldCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub SearchCompletedEventHandler(ByVal sender As Object, ByVal e As SearchCompletedEventArgs)

''' <summary>
''' EchoString follows the same pattern as the other operations: one delegate type per operation,
''' carrying its own typed arguments.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub EchoStringCompletedEventHandler(ByVal sender As Object, ByVal e As EchoStringCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub TestMethodCompletedEventHandler(ByVal sender As Object, ByVal e As TestMethodCompletedEventArgs)

''' <summary>
''' This is the string-array form. Its plain counterpart below carries no typed result.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub GetPermanentRegBatchFromTempIDAsStringArrayCompletedEventHandler(ByVal sender As Object, ByVal e As GetPermanentRegBatchFromTempIDAsStringArrayCompletedEventArgs)

''' <summary>
''' CreateContainer and CreateContainerSSO get distinct handler types. Handlers for the plain call
''' and the SSO call must be wired separately.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub CreateContainerCompletedEventHandler(ByVal sender As Object, ByVal e As CreateContainerCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub RegPermCompletedEventHandler(ByVal sender As Object, ByVal e As RegPermCompletedEventArgs)

''' <summary>
''' Like every delegate in the file, this one is multicast. Several handlers can be attached, and
''' each one added with AddHandler stays attached until RemoveHandler drops it.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub CreateBatchCompletedEventHandler(ByVal sender As Object, ByVal e As CreateBatchCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub UpdateContainerCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateContainerCompletedEventArgs)

''' <summary>
''' UpdateContainerAmount has its own type, apart from UpdateContainer above. Each completion event
''' passes only the argument type declared for it.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub UpdateContainerAmountCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateContainerAmountCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub UpdateBatchCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateBatchCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub FetchContainerIDViaBarcodeCompletedEventHandler(ByVal sender As Object, ByVal e As FetchContainerIDViaBarcodeCompletedEventArgs)

''' <summary>
''' GetContDataFromBarcode and its Proc variant below are separate delegate types. Pick the one
''' whose e type matches the call whose completion is being handled.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub GetContDataFromBarcodeCompletedEventHandler(ByVal sender As Object, ByVal e As GetContDataFromBarcodeCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub GetContDataFromBarcodeProcCompletedEventHandler(ByVal sender As Object, ByVal e As GetContDataFromBarcodeProcCompletedEventArgs)

''' <summary>
''' This handler gets only the base AsyncCompletedEventArgs, so the completion event reports
''' Error, Cancelled and UserState but no return value.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub GetPermanentRegBatchFromTempIDCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

''' <summary>
''' Code that handles TranslateNames2IDs completion reads its outcome from the typed e argument
''' declared here.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub TranslateNames2IDsCompletedEventHandler(ByVal sender As Object, ByVal e As TranslateNames2IDsCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub RegEditURLCompletedEventHandler(ByVal sender As Object, ByVal e As RegEditURLCompletedEventArgs)

''' <summary>
''' RegTempURL, RegEditURL and RegDetailURL each have their own argument types, so a handler for one
''' URL call cannot be passed as-is where another is expected.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub RegTempURLCompletedEventHandler(ByVal sender As Object, ByVal e As RegTempURLCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub StructureSearchCompletedEventHandler(ByVal sender As Object, ByVal e As StructureSearchCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub RegDetailURLCompletedEventHandler(ByVal sender As Object, ByVal e As RegDetailURLCompletedEventArgs)

''' <summary>
''' SearchSSO is distinct from Search above. Moving a caller to the SSO call means changing its
''' handler's declared e type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub SearchSSOCompletedEventHandler(ByVal sender As Object, ByVal e As SearchSSOCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub RegTempCompletedEventHandler(ByVal sender As Object, ByVal e As RegTempCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub CreateContainerSSOCompletedEventHandler(ByVal sender As Object, ByVal e As CreateContainerSSOCompletedEventArgs)

''' <summary>
''' The SSO container delegates, from CreateContainerSSO through GetContDataFromBarcodeSSO, mirror
''' the plain container delegates one for one. Each has its own argument type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub UpdateContainerSSOCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateContainerSSOCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub UpdateContainerAmountSSOCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateContainerAmountSSOCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub FetchContainerIDViaBarcodeSSOCompletedEventHandler(ByVal sender As Object, ByVal e As FetchContainerIDViaBarcodeSSOCompletedEventArgs)

''' <summary>
''' The GeneratedCodeAttribute on each delegate marks it as tool-generated. Analysis tools that
''' honour that attribute treat it differently from hand-written code.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("wsdl", "2.0.50727.42")>  _
Public Delegate Sub GetContDataFromBarcodeSSOCompletedEventHandler(ByVal sender As Object, ByVal e As GetContDataFromBarcodeSSOCompletedEventArgs)
