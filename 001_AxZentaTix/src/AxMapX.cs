/*
 * Hosts a COM map control, identified by its class ID, as a Windows Forms control so a form can
 * place it, set its properties and call its methods from .NET. AxHost creates the COM object;
 * AttachInterfaces then stores its _DMapX interface in ocx, and CreateSink ties a multicaster
 * object to the control's _DMapXEvents connection point, with DetachSink undoing that link. Every
 * public property and method except Enabled first checks ocx and throws
 * InvalidActiveXStateException while it is null, then forwards its arguments unchanged. Ref
 * arguments are passed straight through, so values the control writes reach the caller's
 * variables. Twenty-one internal RaiseOn methods forward to matching public events, and each fires
 * only when a handler is attached.
 */
using System;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using System.Reflection;

namespace AxZentaTix
{
    /// <summary>
    /// The class ID here has to name the same COM class as the GUID string passed to the base
    /// constructor, because AxHost creates the object from it. DesignTimeVisible lets the control
    /// appear in the forms designer. DefaultEvent makes MapLButtonDown the handler the designer
    /// generates when the control is double-clicked.
    /// </summary>
    [System.Windows.Forms.AxHost.ClsidAttribute("{a2e2cf80-61a6-11d3-aae2-00a0c9b465c8}")]
    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    [System.ComponentModel.DefaultEventAttribute("MapLButtonDown")]
    public class AxMapX : System.Windows.Forms.AxHost
    {
        /// <summary>
        /// Typed interface to the live COM object. AttachInterfaces assigns it, and it stays null
        /// until then or if that step fails. Every forwarding member except Enabled tests it first,
        /// so a call made before creation fails with a clear exception instead of a
        /// NullReferenceException.
        /// </summary>
        private ZentaTix._DMapX ocx;
        /// <summary>
        /// Sink object built in CreateSink with a reference back to this host. Keeping it in a
        /// field keeps the managed sink reachable for as long as the host itself is.
        /// </summary>
        private AxMapXEventMulticaster eventMulticaster;
        /// <summary>
        /// Handle returned when the sink is advised on the control's event interface. DetachSink
        /// calls Disconnect on it. It stays null when CreateSink has not run or its try block
        /// failed before the assignment.
        /// </summary>
        private System.Windows.Forms.AxHost.ConnectionPointCookie cookie;

        /// <summary>
        /// The base constructor takes the class ID as a bare GUID string without braces. A mismatch
        /// with the ClsidAttribute above would point the designer and the runtime at different
        /// classes.
        /// </summary>
        public AxMapX() : base("a2e2cf80-61a6-11d3-aae2-00a0c9b465c8")
        {
            // Registers AboutBox as the about-box handler, so AxHost can offer an About action at
            // design time. That handler throws InvalidActiveXStateException if the COM object has
            // not been attached yet.
            SetAboutBoxDelegate(new System.Windows.Forms.AxHost.AboutBoxDelegate(AboutBox));
        }

        #region Properties

        /// <summary>
        /// DispId -525 is the standard COM ReadyState identifier. Only a getter is exposed, so the
        /// value can be read but never set through this wrapper.
        /// DesignerSerializationVisibility.Hidden stops the designer from writing it into generated
        /// form code.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(-525)]
        public virtual int ReadyState
        {
            get
            {
                // A null ocx means AttachInterfaces has not run or its cast failed. The exception
                // names the property and PropertyGet, so the caller can see which access was
                // refused.
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ReadyState",
                        System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The value comes straight from the control on each read. Nothing is cached on the
                // managed side, so two reads can differ if the control changes state between them.
                return ocx.ReadyState;
            }
        }

        /// <summary>
        /// ZoomRate is a 16-bit property on DispId 1. The control is also reached through the
        /// separate GetZoom and SetZoom methods, which go through their own interface members, not
        /// through this property.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1)]
        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual short ZoomRate
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ZoomRate",
                        System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ZoomRate;
            }
            set
            {
                // The setter reports PropertySet rather than PropertyGet. A handler catching
                // InvalidActiveXStateException can therefore tell a failed write from a failed
                // read.
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ZoomRate",
                        System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The value is forwarded with no range check. Any short the caller supplies
                // reaches the control, and the control decides what to do with it.
                ocx.ZoomRate = value;
            }
        }

        /// <summary>
        /// XCenter and YCenter are set by two separate COM calls. Between them the control holds
        /// the new X with the old Y. SetPosition passes both coordinates in a single call.
        /// </summary>
        [System.Runtime.InteropServices.DispId(2)]
        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int XCenter
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("XCenter",
                        System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.XCenter;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("XCenter",
                        System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The write goes straight through. A caller that reads XCenter right after setting
                // it gets whatever the control reports, which is not guaranteed to equal the value
                // written.
                ocx.XCenter = value;
            }
        }

        /// <summary>
        /// Same pattern as XCenter, on DispId 3. Reads and writes each cost one call into the COM
        /// object.
        /// </summary>
        [System.Runtime.InteropServices.DispId(3)]
        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int YCenter
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("YCenter",
                        System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.YCenter;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("YCenter",
                        System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.YCenter = value;
            }
        }

        /// <summary>
        /// MapKind is forwarded as a short in both directions. This wrapper neither validates nor
        /// translates its values.
        /// </summary>
        [System.Runtime.InteropServices.DispId(4)]
        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual short MapKind
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MapKind",
                        System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.MapKind;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MapKind",
                        System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.MapKind = value;
            }
        }

        /// <summary>
        /// Boolean flag on DispId 5. Like the other flags below, it passes the .NET bool through
        /// unchanged and throws when the control is not attached.
        /// </summary>
        [System.Runtime.InteropServices.DispId(5)]
        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool CenterMarker
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CenterMarker",
                        System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CenterMarker;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CenterMarker",
                        System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.CenterMarker = value;
            }
        }

        /// <summary>
        /// ToolType is a short on DispId 6. The wrapper keeps no copy, so every read asks the
        /// control again.
        /// </summary>
        [System.Runtime.InteropServices.DispId(6)]
        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual short ToolType
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ToolType",
                        System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ToolType;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ToolType",
                        System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ToolType = value;
            }
        }

        /// <summary>
        /// FixFont is a boolean flag on DispId 7 with the same null check on both getter and
        /// setter.
        /// </summary>
        [System.Runtime.InteropServices.DispId(7)]
        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool FixFont
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FixFont",
                        System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.FixFont;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FixFont",
                        System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.FixFont = value;
            }
        }

        /// <summary>
        /// ThinLine is a boolean flag on DispId 8. Reads and writes go through ocx with no extra
        /// logic.
        /// </summary>
        [System.Runtime.InteropServices.DispId(8)]
        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool ThinLine
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ThinLine",
                        System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ThinLine;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ThinLine",
                        System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ThinLine = value;
            }
        }

        /// <summary>
        /// DispId -515 is the standard COM window-handle identifier. Browsable(false) hides it from
        /// the property grid. The value is exposed as a 32-bit int, and a setter is also present
        /// that forwards any int to the control.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispId(-515)]
        [System.Runtime.InteropServices.ComAliasName("System.Int32")]
        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int hWnd
        {
            get
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("hWnd",
                        System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.hWnd;
            }
            set
            {
                if (ocx == null)
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("hWnd",
                        System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.hWnd = value;
            }
        }

        /// <summary>
        /// Overrides Control.Enabled on the standard DispId -514. Unlike every other property here,
        /// it never throws when the COM object is missing.
        /// </summary>
        [System.ComponentModel.DesignerSerializationVisibility(
            System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        [System.Runtime.InteropServices.DispId(-514)]
        [System.ComponentModel.Browsable(true)]
        public override bool Enabled
        {
            get
            {
                // The control's own value is used only when ocx exists and PropsValid() reports
                // the AxHost state as usable. Otherwise the managed base value is returned, so
                // reads work before the control is created.
                if (ocx != null && PropsValid())
                    return ocx.Enabled;
                else
                    return base.Enabled;
            }
            set
            {
                // The base state is updated first and regardless of ocx. A value set before
                // creation is therefore kept by the managed control even though the COM control
                // cannot yet receive it.
                base.Enabled = value;
                // The value reaches the COM control only when it is already attached. Setting
                // Enabled before attachment never throws, unlike the other setters.
                if (ocx != null)
                    ocx.Enabled = value;
            }
        }
        #endregion
        #region Methods
        /// <summary>
        /// Shows the control's own about dialog. The constructor registers this method as the
        /// about-box delegate, so invoking that action before attachment also throws
        /// InvalidActiveXStateException.
        /// </summary>
        public virtual void AboutBox()
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AboutBox",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.AboutBox();
        }

        /// <summary>
        /// Returns the control's bool for a position and an int scale. MapExistCheck asks the same
        /// kind of question with a short map type in place of the scale.
        /// </summary>
        public virtual bool MapExistCheckScale(int nPosX /* System.Int32 */, int nPosY /* System.Int32 */, int nScale /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MapExistCheckScale",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.MapExistCheckScale(nPosX, nPosY, nScale);
        }

        /// <summary>
        /// Returns the control's bool result. The offsets are passed by value, so nothing is
        /// written back to the caller.
        /// </summary>
        public virtual bool SetCustomLabelOffset(int nCustomID /* System.Int32 */, int nOffsetX /* System.Int32 */, int nOffsetY /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetCustomLabelOffset",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetCustomLabelOffset(nCustomID, nOffsetX, nOffsetY);
        }

        /// <summary>
        /// Both offsets are passed by reference. The caller's current values go in, and whatever
        /// the control writes into them is visible in the caller's variables after return.
        /// </summary>
        public virtual bool GetCustomLabelOffset(int nCustomID /* System.Int32 */, ref int nOffsetX /* System.Int32 */, ref int nOffsetY /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCustomLabelOffset",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetCustomLabelOffset(nCustomID, ref nOffsetX, ref nOffsetY);
        }

        /// <summary>
        /// Forwards a single int ID and returns the control's bool. The wrapper keeps no list of
        /// IDs to check against.
        /// </summary>
        public virtual bool CheckClassID(int nClassID /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CheckClassID",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.CheckClassID(nClassID);
        }

        /// <summary>
        /// Returns nothing, so the caller gets no success flag from this wrapper. The only
        /// managed-side failure is the exception thrown when ocx is null.
        /// </summary>
        public virtual void DeleteAllClass(int lngExt /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeleteAllClass",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.DeleteAllClass(lngExt);
        }

        /// <summary>
        /// strExt is passed by reference. A string the control assigns replaces the caller's
        /// reference after the call.
        /// </summary>
        public virtual bool GetCustomSubDataExt(int nCustomID /* System.Int32 */, int nSubIndex /* System.Int32 */, ref string strExt /* System.String */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCustomSubDataExt",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetCustomSubDataExt(nCustomID, nSubIndex, ref strExt);
        }

        /// <summary>
        /// Forwards one int and returns the control's int unchanged. The wrapper gives that number
        /// no meaning.
        /// </summary>
        public virtual int SetDefClass(int lngFolderId /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetDefClass",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetDefClass(lngFolderId);
        }

        /// <summary>
        /// lngFolderId is passed by reference and is filled by the control. The bool result is
        /// returned as the control reports it.
        /// </summary>
        public virtual bool GetCustomClass(int lngCustomId /* System.Int32 */, ref int lngFolderId /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCustomClass",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetCustomClass(lngCustomId, ref lngFolderId);
        }

        /// <summary>
        /// Takes the same two IDs as GetCustomClass, but both by value. The control's bool is
        /// returned as is.
        /// </summary>
        public virtual bool SetCustomClass(int lngCustomId /* System.Int32 */, int lngFolderId /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetCustomClass",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetCustomClass(lngCustomId, lngFolderId);
        }

        /// <summary>
        /// Has the same parameter list as AddClass. The wrapper treats them identically, so any
        /// difference between the two lies only in the control.
        /// </summary>
        public virtual bool SetClass(int lngFolderId /* System.Int32 */, string strFolderName /* System.String */, int lngParentId /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetClass",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetClass(lngFolderId, strFolderName, lngParentId);
        }

        /// <summary>
        /// Forwards the ID and an extra int, returning the control's bool. Nothing here checks that
        /// the ID exists first.
        /// </summary>
        public virtual bool DeleteClass(int lngFolderId /* System.Int32 */, int lngExt /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeleteClass",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.DeleteClass(lngFolderId, lngExt);
        }

        /// <summary>
        /// No bounds check is made here. An index outside what GetClassCount reports reaches the
        /// control unchanged, and the control's int result is returned as is.
        /// </summary>
        public virtual int GetClassIdFromIndex(int lngIndex /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetClassIdFromIndex",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetClassIdFromIndex(lngIndex);
        }

        /// <summary>
        /// Returns the control's count as an int. It is read fresh on each call, so it can change
        /// between calls if classes are added or deleted.
        /// </summary>
        public virtual int GetClassCount()
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetClassCount",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetClassCount();
        }

        /// <summary>
        /// The name and parent ID are both passed by reference. The caller's variables end up
        /// holding what the control writes, and the bool result is returned unchanged.
        /// </summary>
        public virtual bool GetClass(int lngFolderId /* System.Int32 */, ref string strFolderName /* System.String */, ref int lngParentId /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetClass",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetClass(lngFolderId, ref strFolderName, ref lngParentId);
        }

        /// <summary>
        /// The folder name is passed as a managed string without any validation, and the control's
        /// bool result is returned.
        /// </summary>
        public virtual bool AddClass(int lngFolderId /* System.Int32 */, string strFolderName /* System.String */, int lngParentId /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddClass",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.AddClass(lngFolderId, strFolderName, lngParentId);
        }

        /// <summary>
        /// The template path is forwarded as given. Nothing in managed code checks that the path
        /// exists or is writable before the control uses it.
        /// </summary>
        public virtual bool SaveCustomTemplate(string strTemplateFile /* System.String */, int lngExt /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SaveCustomTemplate",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SaveCustomTemplate(strTemplateFile, lngExt);
        }

        /// <summary>
        /// Mirrors SaveCustomTemplate with the same argument pair. Any problem with the file is
        /// reported only through the control's bool result.
        /// </summary>
        public virtual bool LoadCustomTemplate(string strTemplateFile /* System.String */, int lngExt /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("LoadCustomTemplate",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.LoadCustomTemplate(strTemplateFile, lngExt);
        }

        /// <summary>
        /// Forwards six values in order: an ID, two int coordinates, width, height and a double
        /// angle. Nothing is converted, so units are whatever the control expects.
        /// </summary>
        public virtual bool AddOval(int lngId /* System.Int32 */, int lngLon /* System.Int32 */, int lngLat /* System.Int32 */, int lngWidth /* System.Int32 */, int lngHeight /* System.Int32 */, double sngRadian /* System.Double */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddOval",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.AddOval(lngId, lngLon, lngLat, lngWidth, lngHeight, sngRadian);
        }

        /// <summary>
        /// Forwards a menu ID, a title, a status and an extra int. The control's bool result is
        /// returned unchanged.
        /// </summary>
        public virtual bool SetContextMenu(int lngMenuId /* System.Int32 */, string strMenuTitle /* System.String */, int lngStatus /* System.Int32 */, int lngExt /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetContextMenu",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetContextMenu(lngMenuId, strMenuTitle, lngStatus, lngExt);
        }

        /// <summary>
        /// The device context is passed as a 32-bit int, with the four bounds by value. Four more
        /// rectangle values are passed by reference, so the control can write results back into the
        /// caller's variables.
        /// </summary>
        public virtual void DrawDC(int hdc /* System.Int32 */, int l /* System.Int32 */, int t /* System.Int32 */, int r /* System.Int32 */, int b /* System.Int32 */, ref int lpLeft /* System.Int32 */, ref int lpTop /* System.Int32 */, ref int lpRight /* System.Int32 */, ref int lpBottom /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DrawDC",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.DrawDC(hdc, l, t, r, b, ref lpLeft, ref lpTop, ref lpRight, ref lpBottom);
        }

        /// <summary>
        /// Same drawing inputs as DrawDC, but with no output rectangle and hdc passed by value.
        /// This differs from DrawDCEx_, which takes hdc by reference.
        /// </summary>
        public virtual void DrawDCExEx_(int hdc /* System.Int32 */, int l /* System.Int32 */, int t /* System.Int32 */, int r /* System.Int32 */, int b /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DrawDCExEx_",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.DrawDCExEx_(hdc, l, t, r, b);
        }

        /// <summary>
        /// hdc is passed by reference here. A value the control writes to it replaces the caller's
        /// variable.
        /// </summary>
        public virtual void DrawDCEx_(ref int hdc /* System.Int32 */, int l /* System.Int32 */, int t /* System.Int32 */, int r /* System.Int32 */, int b /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DrawDCEx_",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.DrawDCEx_(ref hdc, l, t, r, b);
        }

        /// <summary>
        /// Same shape as DrawDCEx_, with hdc by reference and four bounds by value, calling a
        /// different interface member.
        /// </summary>
        public virtual void DrawDCMain(ref int hdc /* System.Int32 */, int l /* System.Int32 */, int t /* System.Int32 */, int r /* System.Int32 */, int b /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DrawDCMain",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.DrawDCMain(ref hdc, l, t, r, b);
        }

        /// <summary>
        /// Forwards a file name, a starting int and a password string exactly as given, then
        /// returns the control's int result unchanged.
        /// </summary>
        public virtual int ImportRcx(string strRcxFileName /* System.String */, int lngStartId /* System.Int32 */, string strPassword /* System.String */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ImportRcx",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.ImportRcx(strRcxFileName, lngStartId, strPassword);
        }

        /// <summary>
        /// Same as ImportRcx but without a password argument.
        /// </summary>
        public virtual int ImportRcm(string strRcmFileName /* System.String */, int lngStartId /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ImportRcm",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.ImportRcm(strRcmFileName, lngStartId);
        }

        /// <summary>
        /// Returns the control's selection flag for one ID. The wrapper keeps no selection state of
        /// its own.
        /// </summary>
        public virtual bool IsCustomSelected(int nCustomID /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IsCustomSelected",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IsCustomSelected(nCustomID);
        }

        /// <summary>
        /// The four outputs after the two indexes are passed by reference. The caller's type,
        /// sub-type, title and data variables end up holding what the control writes.
        /// </summary>
        public virtual bool GetCustomSubData(int nCustomID /* System.Int32 */, int nSubIndex /* System.Int32 */, ref short nType /* System.Int16 */, ref short nSubType /* System.Int16 */, ref string strTitle /* System.String */, ref string strData /* System.String */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCustomSubData",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetCustomSubData(nCustomID, nSubIndex, ref nType, ref nSubType, ref strTitle, ref strData);
        }

        /// <summary>
        /// Like GetCustomSubData but with two int outputs in place of the data string. All five
        /// outputs are passed by reference.
        /// </summary>
        public virtual bool GetCustomSubPoint(int nCustomID /* System.Int32 */, int nSubIndex /* System.Int32 */, ref short nType /* System.Int16 */, ref short nSubType /* System.Int16 */, ref string strTitle /* System.String */, ref int nValue1 /* System.Int32 */, ref int nValue2 /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCustomSubPoint",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetCustomSubPoint(nCustomID, nSubIndex, ref nType, ref nSubType, ref strTitle, ref nValue1, ref nValue2);
        }

        /// <summary>
        /// Like GetCustomSubPoint but with a single int output value.
        /// </summary>
        public virtual bool GetCustomSubLong(int nCustomID /* System.Int32 */, int nSubIndex /* System.Int32 */, ref short nType /* System.Int16 */, ref short nSubType /* System.Int16 */, ref string strTitle /* System.String */, ref int nValue /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCustomSubLong",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetCustomSubLong(nCustomID, nSubIndex, ref nType, ref nSubType, ref strTitle, ref nValue);
        }

        /// <summary>
        /// Like GetCustomSubData, returning the value as a string through strValue.
        /// </summary>
        public virtual bool GetCustomSubText(int nCustomID /* System.Int32 */, int nSubIndex /* System.Int32 */, ref short nType /* System.Int16 */, ref short nSubType /* System.Int16 */, ref string strTitle /* System.String */, ref string strValue /* System.String */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCustomSubText",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetCustomSubText(nCustomID, nSubIndex, ref nType, ref nSubType, ref strTitle, ref strValue);
        }

        /// <summary>
        /// Returns the control's short for one ID and sub index pair. The typed getters above
        /// report nType and nSubType through ref parameters instead.
        /// </summary>
        public virtual short GetCustomSubType(int nCustomID /* System.Int32 */, int nSubIndex /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCustomSubType",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetCustomSubType(nCustomID, nSubIndex);
        }

        /// <summary>
        /// Forwards a path and a short map type, returning the control's bool. Nothing is checked
        /// on the managed side.
        /// </summary>
        public virtual bool ExpVecMapDelete(string strExportPath /* System.String */, short nMapType /* System.Int16 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ExpVecMapDelete",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.ExpVecMapDelete(strExportPath, nMapType);
        }

        /// <summary>
        /// The colour is passed as a plain int. The wrapper does not convert from
        /// System.Drawing.Color, so the caller has to supply an int in the form the control
        /// accepts.
        /// </summary>
        public virtual short ShowMesh(short nMapType /* System.Int16 */, int nRGB /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ShowMesh",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.ShowMesh(nMapType, nRGB);
        }

        /// <summary>
        /// Forwards a folder path string unchanged and returns the control's bool.
        /// </summary>
        public virtual bool ShowMeshInit(string strMapFolder /* System.String */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ShowMeshInit",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.ShowMeshInit(strMapFolder);
        }

        /// <summary>
        /// The group name is forwarded as given, and the control's bool is returned.
        /// </summary>
        public virtual bool SetMdiGroup(string strMdiGroup /* System.String */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetMdiGroup",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetMdiGroup(strMdiGroup);
        }

        /// <summary>
        /// The index is a short. The name comes back through the ref string, and no bounds check is
        /// made against GetMdiGroupCount.
        /// </summary>
        public virtual bool GetMdiGroupName(short nIndex /* System.Int16 */, ref string strMdiGroup /* System.String */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetMdiGroupName",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetMdiGroupName(nIndex, ref strMdiGroup);
        }

        /// <summary>
        /// Returns the control's count as a short, so it cannot exceed 32767 through this
        /// signature.
        /// </summary>
        public virtual short GetMdiGroupCount()
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetMdiGroupCount",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetMdiGroupCount();
        }

        /// <summary>
        /// Returns nothing. The path is handed to the control with no check on the managed side.
        /// </summary>
        public virtual void SetMdiPath(string strMdiPath /* System.String */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetMdiPath",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.SetMdiPath(strMdiPath);
        }

        /// <summary>
        /// Forwards a file name, a version int, a short type and a password, returning the
        /// control's bool result unchanged.
        /// </summary>
        public virtual bool ExportRcx(string strRcxFileName /* System.String */, int nVerType /* System.Int32 */, short nExpType /* System.Int16 */, string strPassword /* System.String */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ExportRcx",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.ExportRcx(strRcxFileName, nVerType, nExpType, strPassword);
        }

        /// <summary>
        /// Same as ExportRcx without a password argument.
        /// </summary>
        public virtual bool ExportRcm(string strRcmFileName /* System.String */, int nVerType /* System.Int32 */, short nExpType /* System.Int16 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ExportRcm",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.ExportRcm(strRcmFileName, nVerType, nExpType);
        }

        /// <summary>
        /// Both strings are passed by reference, so the control can fill the caller's variables
        /// with a path and a group.
        /// </summary>
        public virtual bool GetMdiGroup(ref string strMdiPath /* System.String */, ref string strMdiGroup /* System.String */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetMdiGroup",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetMdiGroup(ref strMdiPath, ref strMdiGroup);
        }

        /// <summary>
        /// Forwards three ints and returns the control's int, with no meaning attached here.
        /// </summary>
        public virtual int SetCustomFormat(int nCustomID /* System.Int32 */, int nType /* System.Int32 */, int nValue /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetCustomFormat",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetCustomFormat(nCustomID, nType, nValue);
        }

        /// <summary>
        /// Reads back by ID and type, mirroring SetCustomFormat without the value argument.
        /// </summary>
        public virtual int GetCustomFormat(int nCustomID /* System.Int32 */, int nType /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCustomFormat",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetCustomFormat(nCustomID, nType);
        }

        /// <summary>
        /// Returns an int, while GetCustomSubData returns a bool. A caller comparing results across
        /// the pair has to handle the two types differently.
        /// </summary>
        public virtual int SetCustomSubData(int nCustomID /* System.Int32 */, int nSubIndex /* System.Int32 */, short nType /* System.Int16 */, short nSubType /* System.Int16 */, string strTitle /* System.String */, string strData /* System.String */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetCustomSubData",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetCustomSubData(nCustomID, nSubIndex, nType, nSubType, strTitle, strData);
        }

        /// <summary>
        /// Setter counterpart of GetCustomSubPoint. Here all values are passed by value, and an int
        /// is returned.
        /// </summary>
        public virtual int SetCustomSubPoint(int nCustomID /* System.Int32 */, int nSubIndex /* System.Int32 */, short nType /* System.Int16 */, short nSubType /* System.Int16 */, string strTitle /* System.String */, int nValue1 /* System.Int32 */, int nValue2 /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetCustomSubPoint",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetCustomSubPoint(nCustomID, nSubIndex, nType, nSubType, strTitle, nValue1, nValue2);
        }

        /// <summary>
        /// Setter counterpart of GetCustomSubLong, passing one int value and returning an int.
        /// </summary>
        public virtual int SetCustomSubLong(int nCustomID /* System.Int32 */, int nSubIndex /* System.Int32 */, short nType /* System.Int16 */, short nSubType /* System.Int16 */, string strTitle /* System.String */, int nValue /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetCustomSubLong",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetCustomSubLong(nCustomID, nSubIndex, nType, nSubType, strTitle, nValue);
        }

        /// <summary>
        /// Returns how many sub entries the control reports for one ID, read fresh on each call.
        /// </summary>
        public virtual int GetCustomSubCount(int nCustomID /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCustomSubCount",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetCustomSubCount(nCustomID);
        }

        /// <summary>
        /// No range check is made here. The index goes straight to the control and its int ID is
        /// returned.
        /// </summary>
        public virtual int GetCustomIdFromIndex(int nIndex /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCustomIdFromIndex",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetCustomIdFromIndex(nIndex);
        }

        /// <summary>
        /// Returns the control's current count of custom entries as an int.
        /// </summary>
        public virtual int GetCustomCount()
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCustomCount",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetCustomCount();
        }

        /// <summary>
        /// Removes one sub entry by ID and index. Which later indexes shift, if any, is decided by
        /// the control.
        /// </summary>
        public virtual bool DeleteCustomSub(int nCustomID /* System.Int32 */, int nSubIndex /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeleteCustomSub",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.DeleteCustomSub(nCustomID, nSubIndex);
        }

        /// <summary>
        /// Setter counterpart of GetCustomSubText, returning an int like the other sub setters.
        /// </summary>
        public virtual int SetCustomSubText(int nCustomID /* System.Int32 */, int nSubIndex /* System.Int32 */, short nType /* System.Int16 */, short nSubType /* System.Int16 */, string strTitle /* System.String */, string strValue /* System.String */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetCustomSubText",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetCustomSubText(nCustomID, nSubIndex, nType, nSubType, strTitle, strValue);
        }

        /// <summary>
        /// Forwards an ID and a string unchanged and returns the control's bool.
        /// </summary>
        public virtual bool SetCustomKana(int nCustomID /* System.Int32 */, string strKana /* System.String */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetCustomKana",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetCustomKana(nCustomID, strKana);
        }

        /// <summary>
        /// The string is passed by reference and replaced by whatever the control assigns.
        /// </summary>
        public virtual bool GetCustomKana(int nCustomID /* System.Int32 */, ref string strKana /* System.String */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCustomKana",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetCustomKana(nCustomID, ref strKana);
        }

        /// <summary>
        /// The label string is forwarded as given, and the control's bool is returned.
        /// </summary>
        public virtual bool SetCustomLabel(int nCustomID /* System.Int32 */, string strLabel /* System.String */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetCustomLabel",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetCustomLabel(nCustomID, strLabel);
        }

        /// <summary>
        /// Reads the label into the caller's string variable by reference.
        /// </summary>
        public virtual bool GetCustomLabel(int nCustomID /* System.Int32 */, ref string strLabel /* System.String */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCustomLabel",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetCustomLabel(nCustomID, ref strLabel);
        }

        /// <summary>
        /// Sets a custom entry's position with two ints in one call. The bool result is returned
        /// unchanged.
        /// </summary>
        public virtual bool SetCustomPos(int nCustomID /* System.Int32 */, int nPosX /* System.Int32 */, int nPosY /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetCustomPos",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetCustomPos(nCustomID, nPosX, nPosY);
        }

        /// <summary>
        /// Both coordinates are passed by reference, so the caller's variables receive the
        /// control's values after the call.
        /// </summary>
        public virtual bool GetCustomPos(int nCustomID /* System.Int32 */, ref int nPosX /* System.Int32 */, ref int nPosY /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCustomPos",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetCustomPos(nCustomID, ref nPosX, ref nPosY);
        }

        /// <summary>
        /// Takes no arguments and returns the control's int. Any setup it depends on is held inside
        /// the control, not in this wrapper.
        /// </summary>
        public virtual int ExpVecMapExecute()
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ExpVecMapExecute",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.ExpVecMapExecute();
        }

        /// <summary>
        /// Forwards one longitude and latitude pair as ints and returns the control's int result.
        /// </summary>
        public virtual int ExpVecMapAddPos(int lngLongitude /* System.Int32 */, int lngLatitude /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ExpVecMapAddPos",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.ExpVecMapAddPos(lngLongitude, lngLatitude);
        }

        /// <summary>
        /// Forwards a path, a short map type and an extension string, returning the control's bool.
        /// </summary>
        public virtual bool ExpVecMapInit(string strExportPath /* System.String */, short nMapType /* System.Int16 */, string strExt /* System.String */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ExpVecMapInit",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.ExpVecMapInit(strExportPath, nMapType, strExt);
        }

        /// <summary>
        /// Generic pass-through of two ints to the control, returning its int. The wrapper gives
        /// neither argument any meaning.
        /// </summary>
        public virtual int SetParam(int msg /* System.Int32 */, int param /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetParam",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetParam(msg, param);
        }

        /// <summary>
        /// Forwards two int coordinate pairs and returns the control's double unchanged. No unit
        /// conversion happens here.
        /// </summary>
        public virtual double GetDistance(int fromLon /* System.Int32 */, int fromLat /* System.Int32 */, int toLon /* System.Int32 */, int toLat /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetDistance",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetDistance(fromLon, fromLat, toLon, toLat);
        }

        /// <summary>
        /// Returns nothing directly. The path arrives only through the ref string argument.
        /// </summary>
        public virtual void GetMapXPath(ref string strPath /* System.String */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetMapXPath",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.GetMapXPath(ref strPath);
        }

        /// <summary>
        /// Named CtlUpdate because a public Update would hide Control.Update inherited through
        /// AxHost. It still calls the interface's Update member.
        /// </summary>
        public virtual void CtlUpdate()
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlUpdate",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.Update();
        }

        /// <summary>
        /// Returns the control's double for one custom ID.
        /// </summary>
        public virtual double GetPolyDistance(int nCustomID /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetPolyDistance",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetPolyDistance(nCustomID);
        }

        /// <summary>
        /// Returns a short type code for one ID as the control reports it.
        /// </summary>
        public virtual short GetCustomType(int customID /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCustomType",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetCustomType(customID);
        }

        /// <summary>
        /// Forwards a short style and returns the control's short. What that return value holds is
        /// left to the control.
        /// </summary>
        public virtual short SetLineStyle(short nStyle /* System.Int16 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetLineStyle",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetLineStyle(nStyle);
        }

        /// <summary>
        /// Returns the control's bool for a position and a short map type. Compare
        /// MapExistCheckScale, which takes a scale.
        /// </summary>
        public virtual bool MapExistCheck(int nPosX /* System.Int32 */, int nPosY /* System.Int32 */, short nMapType /* System.Int16 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MapExistCheck",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.MapExistCheck(nPosX, nPosY, nMapType);
        }

        /// <summary>
        /// Forwards the new map type as a short and returns the control's short.
        /// </summary>
        public virtual short SetMapType(short nNewMapType /* System.Int16 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetMapType",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetMapType(nNewMapType);
        }

        /// <summary>
        /// Forwards the new scale as an int and returns the control's int.
        /// </summary>
        public virtual int SetScale(int nNewScale /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetScale",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetScale(nNewScale);
        }

        /// <summary>
        /// Moves to a position with both coordinates in one call, unlike setting XCenter and
        /// YCenter one after the other.
        /// </summary>
        public virtual bool SetPosition(int nPosX /* System.Int32 */, int nPosY /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetPosition",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetPosition(nPosX, nPosY);
        }

        /// <summary>
        /// The two coordinates are passed by reference for a single ID. The caller receives the
        /// pair the control writes.
        /// </summary>
        public virtual bool GetPolyLatLon(int nCustomID /* System.Int32 */, ref int pPosX /* System.Int32 */, ref int pPosY /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetPolyLatLon",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetPolyLatLon(nCustomID, ref pPosX, ref pPosY);
        }

        /// <summary>
        /// Returns the control's count for one custom ID as an int.
        /// </summary>
        public virtual int GetPolyCount(int nCustomID /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetPolyCount",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetPolyCount(nCustomID);
        }

        /// <summary>
        /// Forwards an ID and two int coordinate pairs in from-then-to order, and returns the
        /// control's bool.
        /// </summary>
        public virtual bool DrawRoute(int nCustom /* System.Int32 */, int fromXPos /* System.Int32 */, int fromYPos /* System.Int32 */, int toXPos /* System.Int32 */, int toYPos /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DrawRoute",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.DrawRoute(nCustom, fromXPos, fromYPos, toXPos, toYPos);
        }

        /// <summary>
        /// pXPos and pYPos are each a reference to one int variable, passed together with nCount.
        /// The wrapper does not relate nCount to those references in any way.
        /// </summary>
        public virtual bool AddPolyLine(int nCustomID /* System.Int32 */, ref int pXPos /* System.Int32 */, ref int pYPos /* System.Int32 */, int nCount /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddPolyLine",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.AddPolyLine(nCustomID, ref pXPos, ref pYPos, nCount);
        }

        /// <summary>
        /// Returns nothing. The call goes straight to the control.
        /// </summary>
        public virtual void UnSelectAllCustom()
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("UnSelectAllCustom",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.UnSelectAllCustom();
        }

        /// <summary>
        /// The colour is a plain int, and the control's int result is returned unchanged.
        /// </summary>
        public virtual int SetLineColor(int nRGB /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetLineColor",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetLineColor(nRGB);
        }

        /// <summary>
        /// Same shape as SetLineColor, applied to the fill colour member of the interface.
        /// </summary>
        public virtual int SetFillColor(int nRGB /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetFillColor",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetFillColor(nRGB);
        }

        /// <summary>
        /// Same shape as SetLineColor, applied to the text colour member of the interface.
        /// </summary>
        public virtual int SetTextColor(int nRGB /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetTextColor",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetTextColor(nRGB);
        }

        /// <summary>
        /// Forwards a short style and returns the control's short.
        /// </summary>
        public virtual short SetFillStyle(short nStyle /* System.Int16 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetFillStyle",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetFillStyle(nStyle);
        }

        /// <summary>
        /// Same shape as SetFillStyle, for the text style member.
        /// </summary>
        public virtual short SetTextStyle(short nStyle /* System.Int16 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetTextStyle",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetTextStyle(nStyle);
        }

        /// <summary>
        /// Forwards a short level and returns the control's short.
        /// </summary>
        public virtual short SetTextLevel(short nLevel /* System.Int16 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetTextLevel",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetTextLevel(nLevel);
        }

        /// <summary>
        /// Returns a short count from the control, read on each call.
        /// </summary>
        public virtual short GetFillStyleCount()
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetFillStyleCount",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetFillStyleCount();
        }

        /// <summary>
        /// Getter counterpart of SetLineWidth, returning an int.
        /// </summary>
        public virtual int GetLineWidth()
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetLineWidth",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetLineWidth();
        }

        /// <summary>
        /// Returns the colour as a plain int, not as a System.Drawing.Color.
        /// </summary>
        public virtual int GetLineColor()
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetLineColor",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetLineColor();
        }

        /// <summary>
        /// Getter counterpart of SetLineStyle, returning a short.
        /// </summary>
        public virtual short GetLineStyle()
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetLineStyle",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetLineStyle();
        }

        /// <summary>
        /// Getter counterpart of SetFillStyle, returning a short.
        /// </summary>
        public virtual short GetFillStyle()
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetFillStyle",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetFillStyle();
        }

        /// <summary>
        /// Returns the fill colour as a plain int.
        /// </summary>
        public virtual int GetFillColor()
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetFillColor",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetFillColor();
        }

        /// <summary>
        /// Getter counterpart of SetTextStyle, returning a short.
        /// </summary>
        public virtual short GetTextStyle()
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetTextStyle",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetTextStyle();
        }

        /// <summary>
        /// Getter counterpart of SetTextLevel, returning a short.
        /// </summary>
        public virtual short GetTextLevel()
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetTextLevel",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetTextLevel();
        }

        /// <summary>
        /// Getter counterpart of SetTextIconID, returning an int.
        /// </summary>
        public virtual int GetTextIconID()
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetTextIconID",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetTextIconID();
        }

        /// <summary>
        /// Returns the text colour as a plain int.
        /// </summary>
        public virtual int GetTextColor()
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetTextColor",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetTextColor();
        }

        /// <summary>
        /// Clears selection for one ID and returns the control's bool.
        /// </summary>
        public virtual bool UnSelectCustom(int nCustomID /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("UnSelectCustom",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.UnSelectCustom(nCustomID);
        }

        /// <summary>
        /// Forwards an ID with a short style and returns the control's bool.
        /// </summary>
        public virtual bool SelectCustom(int nCustomID /* System.Int32 */, short nStyle /* System.Int16 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SelectCustom",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SelectCustom(nCustomID, nStyle);
        }

        /// <summary>
        /// Returns nothing. The call reaches the control directly.
        /// </summary>
        public virtual void DeleteAllCustom()
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeleteAllCustom",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.DeleteAllCustom();
        }

        /// <summary>
        /// Deletes one entry by ID and returns the control's bool. Nothing checks the ID
        /// beforehand.
        /// </summary>
        public virtual bool DeleteCustom(int nCustomID /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeleteCustom",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.DeleteCustom(nCustomID);
        }

        /// <summary>
        /// Returns the control's bool for one ID without touching any managed state.
        /// </summary>
        public virtual bool CheckCustomID(int nCustomID /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CheckCustomID",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.CheckCustomID(nCustomID);
        }

        /// <summary>
        /// Longitude, latitude and name are all passed by reference, so the caller's variables are
        /// filled from the control.
        /// </summary>
        public virtual bool GetTextInfo(int nTextID /* System.Int32 */, ref int nLongitude /* System.Int32 */, ref int nLatitude /* System.Int32 */, ref string strName /* System.String */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetTextInfo",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetTextInfo(nTextID, ref nLongitude, ref nLatitude, ref strName);
        }

        /// <summary>
        /// Forwards an ID, two int coordinates and a string unchanged, then returns the control's
        /// bool.
        /// </summary>
        public virtual bool AddText(int nTextID /* System.Int32 */, int nPosX /* System.Int32 */, int nPosY /* System.Int32 */, string lpstrText /* System.String */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddText",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.AddText(nTextID, nPosX, nPosY, lpstrText);
        }

        /// <summary>
        /// Forwards the width as an int and returns the control's int.
        /// </summary>
        public virtual int SetLineWidth(int nWidth /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetLineWidth",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetLineWidth(nWidth);
        }

        /// <summary>
        /// Forwards the icon ID and returns the control's int.
        /// </summary>
        public virtual int SetTextIconID(int nIconID /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetTextIconID",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetTextIconID(nIconID);
        }

        /// <summary>
        /// Returns the control's icon count as an int.
        /// </summary>
        public virtual int GetIconCount()
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetIconCount",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetIconCount();
        }

        /// <summary>
        /// The handle comes back as a 32-bit int. The wrapper does not wrap it in an IntPtr or any
        /// managed icon type.
        /// </summary>
        public virtual int GetIconHandle(int nIconID /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetIconHandle",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetIconHandle(nIconID);
        }

        /// <summary>
        /// bShow is an int, not a bool, and is placed in the first slot of the argument array.
        /// </summary>
        public virtual void ShowMarkerPoint(int bShow /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ShowMarkerPoint",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            object[] args = new object[] {
                bShow,
                System.Reflection.Missing.Value,
                System.Reflection.Missing.Value
            };
            // This overload passes Missing.Value for the two trailing optional arguments, so the
            // control applies its own defaults for the position. Going through reflection lets
            // those Missing placeholders reach the COM call, which a direct typed call with object
            // parameters would not do the same way.
            // GetMethod by name finds one method only while _DMapX has a single ShowMarkerPoint.
            // If an overload is ever added, this lookup throws an ambiguous-match exception.
            System.Reflection.MethodInfo method = typeof(ZentaTix._DMapX).GetMethod("ShowMarkerPoint");
            // Because the call goes through MethodInfo.Invoke, any exception from the control
            // arrives wrapped in a TargetInvocationException, unlike the direct calls elsewhere in
            // this class.
            method.Invoke(ocx, args);
        }

        /// <summary>
        /// Both position arguments are typed as object, so any value the caller passes, including
        /// Missing.Value, is handed to the interface without conversion.
        /// </summary>
        public virtual void ShowMarkerPoint(int bShow /* System.Int32 */, object nPosX /* System.Object */, object nPosY /* System.Object */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ShowMarkerPoint",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.ShowMarkerPoint(bShow, nPosX, nPosY);
        }

        /// <summary>
        /// Forwards a short move ID and returns the control's bool.
        /// </summary>
        public virtual bool MoveDirect(short nMoveID /* System.Int16 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MoveDirect",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.MoveDirect(nMoveID);
        }

        /// <summary>
        /// The four values are passed by reference in left, top, right, bottom order.
        /// </summary>
        public virtual void GetRectLatLon(ref int lpLeft /* System.Int32 */, ref int lpTop /* System.Int32 */, ref int lpRight /* System.Int32 */, ref int lpBottom /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetRectLatLon",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.GetRectLatLon(ref lpLeft, ref lpTop, ref lpRight, ref lpBottom);
        }

        /// <summary>
        /// Returns the control's current scale as an int.
        /// </summary>
        public virtual int GetScale()
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetScale",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetScale();
        }

        /// <summary>
        /// Returns the control's map type as a short, the same type SetMapType accepts.
        /// </summary>
        public virtual short GetMapType()
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetMapType",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetMapType();
        }

        /// <summary>
        /// Returns an int read from the control on each call. It is paired with GetLatitude, which
        /// is a separate call.
        /// </summary>
        public virtual int GetLongitude()
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetLongitude",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetLongitude();
        }

        /// <summary>
        /// A separate call from GetLongitude, so the two values come from two distinct reads of the
        /// control.
        /// </summary>
        public virtual int GetLatitude()
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetLatitude",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetLatitude();
        }

        /// <summary>
        /// The reference parameters here are in left, right, top, bottom order. That differs from
        /// the left, top, right, bottom order used by GetRectLatLon and DrawDC.
        /// </summary>
        public virtual short GetRange(ref int lpLeft /* System.Int32 */, ref int lpRight /* System.Int32 */, ref int lpTop /* System.Int32 */, ref int lpBottom /* System.Int32 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetRange",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetRange(ref lpLeft, ref lpRight, ref lpTop, ref lpBottom);
        }

        /// <summary>
        /// Returns one int. GetScaleNum is a separate call.
        /// </summary>
        public virtual int GetScaleDenom()
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetScaleDenom",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetScaleDenom();
        }

        /// <summary>
        /// Returns one int. A caller that needs both parts of the scale makes two calls.
        /// </summary>
        public virtual int GetScaleNum()
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetScaleNum",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetScaleNum();
        }

        /// <summary>
        /// Getter method counterpart of SetZoom, returning a short.
        /// </summary>
        public virtual short GetZoom()
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetZoom",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetZoom();
        }

        /// <summary>
        /// Forwards the ratio as a short and returns the control's short.
        /// </summary>
        public virtual short SetZoom(short nRatio /* System.Int16 */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetZoom",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetZoom(nRatio);
        }

        /// <summary>
        /// Forwards the file name unchanged and returns the control's int result.
        /// </summary>
        public virtual int OpenMap(string szFileName /* System.String */)
        {
            if (ocx == null)
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OpenMap",
                    System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.OpenMap(szFileName);
        }
        #endregion
        #region Interface implementations
        /// <summary>
        /// AxHost calls this to connect events once the COM object exists. It builds the sink and
        /// advises it on the _DMapXEvents connection point of ocx.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                // The sink gets a reference to this host, so it can reach the internal RaiseOn
                // methods below.
                eventMulticaster = new AxZentaTix.AxMapXEventMulticaster(this);
                // ocx has to be set by this point, which is why AttachInterfaces runs before this.
                // If ocx is null or the advise fails, the exception is caught and dropped, cookie
                // keeps its old value, and no control events are raised.
                cookie = new System.Windows.Forms.AxHost.ConnectionPointCookie(ocx,
                    eventMulticaster, typeof(ZentaTix._DMapXEvents));
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// AxHost calls this when breaking the event connection.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                // If cookie is null because CreateSink failed, this line throws, and the catch
                // absorbs that along with any other failure from Disconnect.
                cookie.Disconnect();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// AxHost calls this once the COM object exists, so ocx can be set before any property or
        /// method is used.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                // If the object does not implement _DMapX, the cast throws and the catch swallows
                // it. ocx then stays null, and later calls throw InvalidActiveXStateException.
                ocx = (ZentaTix._DMapX)this.GetOcx();
            }
            catch (Exception)
            {
            }
        }
        #endregion

        /// <summary>
        /// Raises the MapMouseMoveEx event
        /// </summary>
        internal void RaiseOnMapMouseMoveEx(object sender, _DMapXEvents_MapMouseMoveExEvent e)
        {
            // Fires only when a handler is attached, so raising with no subscribers does nothing.
            // The same test is repeated in each RaiseOn method below.
            if (MapMouseMoveEx != null)
                MapMouseMoveEx(sender, e);
        }

        /// <summary>
        /// Raises the ContextMenuClick event
        /// </summary>
        internal void RaiseOnContextMenuClick(object sender, _DMapXEvents_ContextMenuClickEvent e)
        {
            // Passes the sender and event data through unchanged to the subscribers.
            if (ContextMenuClick != null)
                ContextMenuClick(sender, e);
        }

        /// <summary>
        /// Raises the KeyUpEvent event
        /// </summary>
        internal void RaiseOnKeyUpEvent(object sender, _DMapXEvents_KeyUpEvent e)
        {
            // Feeds KeyUpEvent, which uses a distinct name so it does not hide the KeyUp event
            // inherited from Control.
            if (KeyUpEvent != null)
                KeyUpEvent(sender, e);
        }

        /// <summary>
        /// Raises the KeyDownEvent event
        /// </summary>
        internal void RaiseOnKeyDownEvent(object sender, _DMapXEvents_KeyDownEvent e)
        {
            // Feeds KeyDownEvent, named apart from Control.KeyDown for the same reason.
            if (KeyDownEvent != null)
                KeyDownEvent(sender, e);
        }

        /// <summary>
        /// Raises the MapUpdate event
        /// </summary>
        internal void RaiseOnMapUpdate(object sender, System.EventArgs e)
        {
            // Carries plain EventArgs, so subscribers receive no extra data with this event.
            if (MapUpdate != null)
                MapUpdate(sender, e);
        }

        /// <summary>
        /// Raises the CustomObjOutClick event
        /// </summary>
        internal void RaiseOnCustomObjOutClick(object sender, System.EventArgs e)
        {
            // Another event that carries only plain EventArgs.
            if (CustomObjOutClick != null)
                CustomObjOutClick(sender, e);
        }

        /// <summary>
        /// Raises the MapMove event
        /// </summary>
        internal void RaiseOnMapMove(object sender, _DMapXEvents_MapMoveEvent e)
        {
            // Forwards the control's move data in its _DMapXEvents_MapMoveEvent argument
            // unchanged.
            if (MapMove != null)
                MapMove(sender, e);
        }

        /// <summary>
        /// Raises the CustomObjMouseClick event
        /// </summary>
        internal void RaiseOnCustomObjMouseClick(object sender, _DMapXEvents_CustomObjMouseClickEvent e)
        {
            // Passes the click data object straight through to handlers.
            if (CustomObjMouseClick != null)
                CustomObjMouseClick(sender, e);
        }

        /// <summary>
        /// Raises the CustomObjMouseHit event
        /// </summary>
        internal void RaiseOnCustomObjMouseHit(object sender, _DMapXEvents_CustomObjMouseHitEvent e)
        {
            // Passes the hit data object straight through to handlers.
            if (CustomObjMouseHit != null)
                CustomObjMouseHit(sender, e);
        }

        /// <summary>
        /// Raises the MapZoomRateChange event
        /// </summary>
        internal void RaiseOnMapZoomRateChange(object sender, _DMapXEvents_MapZoomRateChangeEvent e)
        {
            // Forwards the zoom change data unchanged.
            if (MapZoomRateChange != null)
                MapZoomRateChange(sender, e);
        }

        /// <summary>
        /// Raises the MapTypeChange event
        /// </summary>
        internal void RaiseOnMapTypeChange(object sender, _DMapXEvents_MapTypeChangeEvent e)
        {
            // Forwards the map type change data unchanged.
            if (MapTypeChange != null)
                MapTypeChange(sender, e);
        }

        /// <summary>
        /// Raises the MapLButtonDblClk event
        /// </summary>
        internal void RaiseOnMapLButtonDblClk(object sender, _DMapXEvents_MapLButtonDblClkEvent e)
        {
            // Forwards double-click data to MapLButtonDblClk subscribers.
            if (MapLButtonDblClk != null)
                MapLButtonDblClk(sender, e);
        }

        /// <summary>
        /// Raises the MapMouseMove event
        /// </summary>
        internal void RaiseOnMapMouseMove(object sender, _DMapXEvents_MapMouseMoveEvent e)
        {
            // Feeds MapMouseMove, which is separate from both MapMouseMoveEx and MouseMoveEvent.
            if (MapMouseMove != null)
                MapMouseMove(sender, e);
        }

        /// <summary>
        /// Raises the MapLButtonUp event
        /// </summary>
        internal void RaiseOnMapLButtonUp(object sender, _DMapXEvents_MapLButtonUpEvent e)
        {
            // Forwards button-up data to MapLButtonUp subscribers.
            if (MapLButtonUp != null)
                MapLButtonUp(sender, e);
        }

        /// <summary>
        /// Raises the MapLButtonDown event
        /// </summary>
        internal void RaiseOnMapLButtonDown(object sender, _DMapXEvents_MapLButtonDownEvent e)
        {
            // Raises the event the class marks as its designer default.
            if (MapLButtonDown != null)
                MapLButtonDown(sender, e);
        }

        /// <summary>
        /// Raises the ClickEvent event
        /// </summary>
        internal void RaiseOnClickEvent(object sender, System.EventArgs e)
        {
            // Feeds ClickEvent, named apart from Control.Click so the two do not collide.
            if (ClickEvent != null)
                ClickEvent(sender, e);
        }

        /// <summary>
        /// Raises the MouseUpEvent event
        /// </summary>
        internal void RaiseOnMouseUpEvent(object sender, _DMapXEvents_MouseUpEvent e)
        {
            // Feeds MouseUpEvent, kept distinct from the inherited Control.MouseUp.
            if (MouseUpEvent != null)
                MouseUpEvent(sender, e);
        }

        /// <summary>
        /// Raises the MouseMoveEvent event
        /// </summary>
        internal void RaiseOnMouseMoveEvent(object sender, _DMapXEvents_MouseMoveEvent e)
        {
            // Feeds MouseMoveEvent, kept distinct from the inherited Control.MouseMove.
            if (MouseMoveEvent != null)
                MouseMoveEvent(sender, e);
        }

        /// <summary>
        /// Raises the MouseDownEvent event
        /// </summary>
        internal void RaiseOnMouseDownEvent(object sender, _DMapXEvents_MouseDownEvent e)
        {
            // Feeds MouseDownEvent, kept distinct from the inherited Control.MouseDown.
            if (MouseDownEvent != null)
                MouseDownEvent(sender, e);
        }

        /// <summary>
        /// Raises the KeyPressEvent event
        /// </summary>
        internal void RaiseOnKeyPressEvent(object sender, _DMapXEvents_KeyPressEvent e)
        {
            // Feeds KeyPressEvent, kept distinct from the inherited Control.KeyPress.
            if (KeyPressEvent != null)
                KeyPressEvent(sender, e);
        }

        /// <summary>
        /// Raises the ReadyStateChange event
        /// </summary>
        internal void RaiseOnReadyStateChange(object sender, System.EventArgs e)
        {
            // Carries plain EventArgs. Subscribers read the new value through the ReadyState
            // property, which throws if ocx is null at that moment.
            if (ReadyStateChange != null)
                ReadyStateChange(sender, e);
        }

        #region *Event definitions
        /// <summary>
        /// Each of these twenty-one events has exactly one internal RaiseOn method above that fires
        /// it.
        /// </summary>
        public event _DMapXEvents_MapMouseMoveExEventHandler MapMouseMoveEx;
        public event _DMapXEvents_ContextMenuClickEventHandler ContextMenuClick;
        /// <summary>
        /// The Event suffix on this and similar names keeps them from hiding Control events of the
        /// same base name.
        /// </summary>
        public event _DMapXEvents_KeyUpEventHandler KeyUpEvent;
        public event _DMapXEvents_KeyDownEventHandler KeyDownEvent;
        /// <summary>
        /// Uses System.EventHandler, as do CustomObjOutClick, ClickEvent and ReadyStateChange.
        /// These four carry no event-specific data.
        /// </summary>
        public event System.EventHandler MapUpdate;
        public event System.EventHandler CustomObjOutClick;
        public event _DMapXEvents_MapMoveEventHandler MapMove;
        public event _DMapXEvents_CustomObjMouseClickEventHandler CustomObjMouseClick;
        public event _DMapXEvents_CustomObjMouseHitEventHandler CustomObjMouseHit;
        public event _DMapXEvents_MapZoomRateChangeEventHandler MapZoomRateChange;
        public event _DMapXEvents_MapTypeChangeEventHandler MapTypeChange;
        public event _DMapXEvents_MapLButtonDblClkEventHandler MapLButtonDblClk;
        public event _DMapXEvents_MapMouseMoveEventHandler MapMouseMove;
        public event _DMapXEvents_MapLButtonUpEventHandler MapLButtonUp;
        /// <summary>
        /// Default event of the class, so the designer generates a handler for this one when the
        /// control is double-clicked.
        /// </summary>
        public event _DMapXEvents_MapLButtonDownEventHandler MapLButtonDown;
        public event System.EventHandler ClickEvent;
        public event _DMapXEvents_MouseUpEventHandler MouseUpEvent;
        public event _DMapXEvents_MouseMoveEventHandler MouseMoveEvent;
        public event _DMapXEvents_MouseDownEventHandler MouseDownEvent;
        public event _DMapXEvents_KeyPressEventHandler KeyPressEvent;
        /// <summary>
        /// Last of the twenty-one events. Like the others, it fires only after CreateSink has
        /// connected successfully.
        /// </summary>
        public event System.EventHandler ReadyStateChange;
        #endregion
    }
}
