using System.Runtime.InteropServices;

namespace VSReport8Lib
{
  /// <summary>
  /// The coclass interfaces: the types a caller names for the engine's objects. Each carries the
  /// Guid of its default interface and names its class, so that "new VSReport()" creates
  /// VSReportClass.
  /// </summary>
  [ComImport, Guid("5332747F-5A05-4200-949B-1839A72F9107"), CoClass(typeof(VSReportClass))]
  public interface VSReport : IVSReport, _IVSReportEvents_Event
  {
  }

  [ComImport, Guid("05F9BA2C-B3AA-4078-B133-71920FA1DE3F"), CoClass(typeof(LayoutClass))]
  public interface Layout : ILayout
  {
  }

  [ComImport, Guid("5302E0FC-2BEC-4300-9030-FA8C549EACCF"), CoClass(typeof(DataSourceClass))]
  public interface DataSource : IDataSource
  {
  }

  [ComImport, Guid("520FB376-8AED-40A7-A827-3D5F0487FFF8"), CoClass(typeof(FieldClass))]
  public interface Field : IField
  {
  }

  [ComImport, Guid("55CE3D35-7FF1-4DAF-84F0-BCC31731C4EF"), CoClass(typeof(FieldCollectionClass))]
  public interface FieldCollection : IFieldCollection
  {
  }

  [ComImport, Guid("B097A5FF-7D61-4AF5-93F5-7B5276A7E298"), CoClass(typeof(GroupClass))]
  public interface Group : IGroup
  {
  }

  [ComImport, Guid("D960F379-4F90-4796-AD77-522B0FE603E1"), CoClass(typeof(GroupCollectionClass))]
  public interface GroupCollection : IGroupCollection
  {
  }

  /// <summary>
  /// The engine's events as managed events. ComEventInterface names the source interface and the
  /// provider that advises one sink helper a handler on the engine's connection point.
  /// </summary>
  [ComEventInterface(typeof(_IVSReportEvents), typeof(_IVSReportEvents_EventProvider))]
  [ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
  public interface _IVSReportEvents_Event
  {
    event _IVSReportEvents_OnOpenEventHandler OnOpen;
    event _IVSReportEvents_OnCloseEventHandler OnClose;
    event _IVSReportEvents_OnNoDataEventHandler OnNoData;
    event _IVSReportEvents_OnPageEventHandler OnPage;
    event _IVSReportEvents_OnFormatEventHandler OnFormat;
    event _IVSReportEvents_OnPrintEventHandler OnPrint;
    event _IVSReportEvents_OnErrorEventHandler OnError;
  }
}
