using System;
using System.Reflection;
using System.Runtime.InteropServices;

// 組件的一般資訊是由下列的屬性集控制。修改這些
// 屬性值，即可變更組件的相關資訊。
[assembly: AssemblyTitle("cctDataGridView")]
[assembly: AssemblyDescription("")]
[assembly: AssemblyConfiguration("")]
[assembly: AssemblyCompany("ZenvaVex")]
[assembly: AssemblyProduct("cctDataGridView")]
[assembly: AssemblyCopyright("Copyright © ZenvaVex 2012")]
[assembly: AssemblyTrademark("ExampleMark")]
[assembly: AssemblyCulture("")]

// 將 ComVisible 設定為 false 會使得這個組件中的型別對 COM 元件而言
// 為不可見。若必須從 COM 存取這個組件中的型別，
// 請在該型別上將 ComVisible 屬性設定為 true。
[assembly: ComVisible(false)]

// 下列 GUID 為專案公開 (Expose) 至 COM 時所要用的字元
[assembly: Guid("0f8eba84-7bce-4a19-927f-0aa31696a9b1")]

// 組件的版本資訊由下列四個值構成:
// 主要版本
// 次要版本 
// 組建編號
// 修訂編號
[assembly: AssemblyVersion("1.1.1.0")]
[assembly: AssemblyFileVersion("1.1.1.0")]
