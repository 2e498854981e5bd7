Imports System
Imports System.Reflection
Imports System.Runtime.InteropServices

' アセンブリーに関する一般情報は以下の属性セットを通じて制御されます。
' アセンブリーに関連付けられている情報を変更するには、
' これらの属性値を変更してください。

' アセンブリーをCOMから参照不可能にします。 COMからこのアセンブリー内の型へアクセスする場合、その型のComVisible属性をTrueに設定してください。
<Assembly: ComVisible(False)>

' このプロジェクトが COM に公開される場合、次の GUID が typelib の ID になります。
<Assembly: Guid("1eb74dc5-a4e1-4ee8-ada9-6d47831fdc3d")>

' アセンブリーのバージョン情報は次の 4 つの値で構成されます:
'
'      メジャー バージョン
'      マイナー バージョン
'      ビルド番号
'      Revision
'
<Assembly: AssemblyVersion("1.0.0.0")>
<Assembly: AssemblyFileVersion("1.0.0.0")>
