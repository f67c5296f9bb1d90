Imports System.ServiceProcess
Imports System.Configuration.Install
Imports System.ComponentModel


<RunInstaller(True)> Public Class ProjectInstaller
    Inherits Installer

#Region "フィールド"

    Private serviceInstaller1 As ServiceInstaller
    Private processInstaller As ServiceProcessInstaller

#End Region

#Region "コンストラクタ"

    ''' <summary>
    ''' 新しいインスタンスを初期化します
    ''' </summary>
    Public Sub New()
        ' サービス用プロセス インストーラーをインスタンス化し初期化する
        processInstaller = New ServiceProcessInstaller

        ' LocalSystemコンテキストでインストール・実行する
        processInstaller.Account = ServiceAccount.LocalSystem

        ' インストーラーのコレクションに追加する
        Me.Installers.Add(processInstaller)

        ' サービス用インストーラーをインスタンス化し初期化する
        serviceInstaller1 = New ServiceInstaller

        ' サービスは手動で開始する
        serviceInstaller1.StartType = ServiceStartMode.Manual

        ' サービス名（システムが認識するもの）を設定
        serviceInstaller1.ServiceName = ServiceConstants.ServiceName

        ' サービス名（説明）を設定
        serviceInstaller1.Description = ServiceConstants.Description

        ' サービス名（人が認識するもの）を設定
        serviceInstaller1.DisplayName = ServiceConstants.DisplayName

        ' インストーラーのコレクションに追加する
        Me.Installers.Add(serviceInstaller1)
    End Sub

#End Region

End Class
