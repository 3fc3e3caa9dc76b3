Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wsSD
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub InsertaBitacoraDetCompletedEventHandler(ByVal sender As Object, ByVal e As InsertaBitacoraDetCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub InsertaBitacoraEncCompletedEventHandler(ByVal sender As Object, ByVal e As InsertaBitacoraEncCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub InsertaEstacionValesCompletedEventHandler(ByVal sender As Object, ByVal e As InsertaEstacionValesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub ObtieneCantidadesCompletedEventHandler(ByVal sender As Object, ByVal e As ObtieneCantidadesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub ObtieneCantidadesEstatusCompletedEventHandler(ByVal sender As Object, ByVal e As ObtieneCantidadesEstatusCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub ObtieneFacturasSinValesCompletedEventHandler(ByVal sender As Object, ByVal e As ObtieneFacturasSinValesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440")>  _
    Public Delegate Sub ObtieneValesFaltantesCompletedEventHandler(ByVal sender As Object, ByVal e As ObtieneValesFaltantesCompletedEventArgs)
End Namespace
