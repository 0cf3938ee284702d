using System;
using System.Collections;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.Drawing.Design;
using System.Security;
using System.Security.Permissions;
using System.Windows.Forms;
using System.Windows.Forms.Design;

namespace SolroRa.EntrySet.Common.Design
{
	/// <summary>
	/// This is a helper class that can be used to edit a collection property using the standard VS collection editor.
	/// It can also be used to invoke a type editor.
	/// </summary>
	[SecuritySafeCritical()]
	internal class EditorServiceContext : IWindowsFormsEditorService, ITypeDescriptorContext
	{
		private readonly ComponentDesigner _designer;
		private readonly PropertyDescriptor _targetProperty;
		private IComponentChangeService _componentChangeSvc;

		#region Constructors...
		/// <summary>
		/// Constructs an EditorServiceContext that can be used to edit a collection property.
		/// </summary>
		/// <param name="designer">Designer.</param>
		/// <param name="prop">Property.</param>
		/// <param name="newVerbText">
		/// Text to appear in the Verbs menu to invoke the collection editor.
		/// Can be <see langword="null" /> for properties that do not need a verb.
		/// </param>
		public EditorServiceContext(ComponentDesigner designer, PropertyDescriptor prop, string newVerbText) : this(designer, prop) {
			// Each construction adds another verb to the designer's menu.
			_designer.Verbs.Add(new DesignerVerb(newVerbText, new EventHandler(OnEditItems)));
		}

		/// <summary>
		/// Constructor for invoding a type editor (e.g. a dropdown editor).
		/// </summary>
		public EditorServiceContext(ComponentDesigner designer)
		{
			_designer = designer;
		}

		/// <summary>
		/// Constructs an EditorServiceContext that can be used to edit a collection property or invoke a type editor.
		/// </summary>
		/// <param name="designer">Designer.</param>
		/// <param name="prop">
		/// Property. Can be <see langword="null" /> for invoking a type editor (e.g. an image URL picker).
		/// </param>
		public EditorServiceContext(ComponentDesigner designer, PropertyDescriptor prop)
		{
			_designer = designer;
			_targetProperty = prop;

			// Without an explicit property, the component's default property is used only when it
			// is a collection; otherwise the target stays null.
			if(prop == null) {
				/* Attempt to get default property. */
				prop = TypeDescriptor.GetDefaultProperty(designer.Component);
				if(prop != null && typeof(ICollection).IsAssignableFrom(prop.PropertyType)) {
					_targetProperty = prop;
				}
			}
		}
		#endregion
		
		#region Internal properties...
		/// <summary>
		/// Gets the IComponentChangeService for the designer service provider.
		/// </summary>
		private IComponentChangeService ChangeService {
			get {
				// Looked up once through this context's own GetService, so it comes from the
				// component's site, then cached.
				if(_componentChangeSvc == null) {
					_componentChangeSvc = (IComponentChangeService)((IServiceProvider)this).GetService(typeof(IComponentChangeService));
				}
				return _componentChangeSvc;
			}
		}
		#endregion

		#region ITypeDescriptorContext implementation...
		void ITypeDescriptorContext.OnComponentChanged() {
			ChangeService.OnComponentChanged(_designer.Component, _targetProperty, null, null);
		}

		bool ITypeDescriptorContext.OnComponentChanging() {
			try {
				ChangeService.OnComponentChanging(_designer.Component, _targetProperty);
			}
			catch(CheckoutException coEx) {
				// A cancelled checkout reports false so the editor abandons the change; any other
				// checkout failure propagates.
				if(coEx == CheckoutException.Canceled) {
					return false;
				}
				throw;
			}

			return true;
		}

		IContainer ITypeDescriptorContext.Container {
			get {
				// An unsited component has no container.
				return _designer.Component.Site != null ? _designer.Component.Site.Container : null;
			}
		}

		object ITypeDescriptorContext.Instance {
			get {
				return _designer.Component;
			}
		}

		PropertyDescriptor ITypeDescriptorContext.PropertyDescriptor {
			get {
				return _targetProperty;
			}
		}
		#endregion

		#region IServiceProvider implementation...
		object IServiceProvider.GetService(Type serviceType) {
			// Editors ask their context for these services; answering with this routes their
			// dialogs through ShowDialog below.
			if(serviceType == typeof(ITypeDescriptorContext) || serviceType == typeof(IWindowsFormsEditorService)) {
				return this;
			}
			// All other services come from the component's site; an unsited component gets null.
			return _designer.Component.Site != null ? _designer.Component.Site.GetService(serviceType) : null;
		}
		#endregion

		#region IWindowsFormsEditorService implementation...
		void IWindowsFormsEditorService.CloseDropDown() {
			// n/a
		}

		void IWindowsFormsEditorService.DropDownControl(Control control) {
			// n/a
		}

		DialogResult IWindowsFormsEditorService.ShowDialog(Form dialog) {
			// The design environment's UI service parents the dialog when available; otherwise the
			// component is the owner if it is a window.
			IUIService uiSvc = (IUIService)((IServiceProvider)this).GetService(typeof(IUIService));
			if(uiSvc != null) {
				return uiSvc.ShowDialog(dialog);
			}
			return dialog.ShowDialog(_designer.Component as IWin32Window);
		}
		#endregion

		#region Public static methods...
		/// <summary>
		/// Helper method used to edit a property.
		/// </summary>
		/// <param name="designer">Designer.</param>
		/// <param name="objectToChange">Object to change.</param>
		/// <param name="propName">Name of property.</param>
		/// <returns>The new value of the property.</returns>
		public static object EditValue(ComponentDesigner designer, object objectToChange, string propName) {
			PropertyDescriptor prop = TypeDescriptor.GetProperties(objectToChange)[propName];
			EditorServiceContext context = new EditorServiceContext(designer, prop);

			UITypeEditor editor = prop.GetEditor(typeof(UITypeEditor)) as UITypeEditor;
			object oldValue = prop.GetValue(objectToChange);
			object value = editor.EditValue(context, context, oldValue);
			// Reference comparison: an editor that changes an object in place and returns it
			// leaves the property unset. A checkout failure while setting is ignored and the
			// edited value is still returned.
			if(value != oldValue) {
				try {
					prop.SetValue(objectToChange, value);
				}
				catch(CheckoutException) {
					// n/a
				}
			}
			return value;
		}
		#endregion

		#region Event handlers...
		private void OnEditItems(object sender, EventArgs e) {
			// The verb only opens a non-null value whose editor is a CollectionEditor; anything
			// else does nothing.
			object value = _targetProperty != null ? _targetProperty.GetValue(_designer.Component) : null;
			if(value != null) {
				CollectionEditor editor = TypeDescriptor.GetEditor(value, typeof(UITypeEditor)) as CollectionEditor;
				if(editor != null) {
					editor.EditValue(this, this, value);
				}
			}
		}
		#endregion
	}
}
