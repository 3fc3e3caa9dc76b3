Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsSD
    
    ''' <summary>
    ''' Handler signatures for the asynchronous completion events of the wsSD proxy calls. Each one
    ''' receives an args object that holds that call's result. This control calls the service
    ''' synchronously, so these handlers matter only to callers that use the asynchronous methods.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub EstacionesCompletedEventHandler(ByVal sender As Object, ByVal e As EstacionesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub EstaActivoCompletedEventHandler(ByVal sender As Object, ByVal e As EstaActivoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub ActualizaBitacoraEncCompletedEventHandler(ByVal sender As Object, ByVal e As ActualizaBitacoraEncCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub IgualaValesCompletedEventHandler(ByVal sender As Object, ByVal e As IgualaValesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub CancelaFacturaCompletedEventHandler(ByVal sender As Object, ByVal e As CancelaFacturaCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub ActualizaValesCompletedEventHandler(ByVal sender As Object, ByVal e As ActualizaValesCompletedEventArgs)
    
End Namespace
