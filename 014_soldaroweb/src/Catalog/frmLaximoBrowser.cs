/*
 * Drives a parts-catalog window for one order: the user picks a vehicle, and the chosen vehicle
 * flows through the category list, the unit list and the detail list. Details sent from the detail
 * list go into an in-memory basket. Focusing a basket row looks up matching stock goods, and
 * double-clicking one of those goods adds it to the order. Browse must run first, because the
 * vehicle and basket handlers read _order. When opened with a parent form, the window follows the
 * parent's visibility and closes with it.
 */
using soldaro.services;
using DevExpress.XtraBars.Navigation;
using DevExpress.XtraEditors;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;
using soldaro.pos;
using soldaro.shop;
using Program = soldaro.pos.Program;
using soldaro.web.Vehicles;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data.SqlClient;
using taa.ui;
using vm.catalog.shared;
using vm.catalog.shared.Models;
using vm.catalog.shared.Requests;
using vm.catalog.shared.Responses;
using vm.catalogservice.client;
using System.Windows.Forms;

namespace soldaro.web.Catalog
{
	public partial class frmLaximoBrowser : XtraForm
	{
		/// <summary>
		/// Set only by Browse and dereferenced by the selection and add-to-order handlers.
		/// </summary>
		Order _order;
		/// <summary>
		/// Bound to grdBasket in the constructor; a plain List raises no change events, so every
		/// change is followed by RefreshDataSource.
		/// </summary>
		List<BasketItem> _basket = new List<BasketItem>();
		Vehicle _vehicle;
		UnitCategory _category;
		Unit _unit;
		Form _parent;
		BasketItem _basketItem;
		/// <summary>
		/// Created lazily by UnitList_ShowIllustration and reused until it is disposed.
		/// </summary>
		frmIllustration _illustation;

		public frmLaximoBrowser()
		{
			InitializeComponent();

			grdBasket.DataSource = _basket;
		}
		/// <summary>
		/// Looks the vehicle up by the order car's VIN, which stays empty when Car is not positive.
		/// It passes the stored vehicles of the order's Getter as a cache, unless Getter equals
		/// 100000. A null result leaves the current vehicle and label unchanged.
		/// </summary>
		private void hyperlinkLabelControl1_Click(object sender, EventArgs e)
		{
				string VIN = "";
				if (_order.Car>0)
				{
					Cars car = new Cars(_order.Car);
					VIN = car.VIN;
				}
				List<vm.catalog.shared.Models.Vehicle> cache = new List<vm.catalog.shared.Models.Vehicle>();
				if (_order.Getter!=100000)
				{
					foreach (var c in ImportVehicle.GetVehicles(_order.Getter))
					{
						cache.Add(c);
					}
				}

				Vehicle vehicle = VehicleServices.GetVehicle(cache, VIN);
				if (vehicle !=null)
				{
					_vehicle = vehicle;
				lblCar.Text = _vehicle.Title??"";
					// An existing cache record is marked used, otherwise a new one is created;
					// either way it is reassigned to this client. A failed save only shows an
					// error, and the categories still load.
					if (_order.Getter!=100000)
					{
						//Сохранение автомобиля в кеш
						ImportVehicle car = ImportVehicle.Find(vehicle.VIN);
						if (car==null)
						{
							car = new ImportVehicle(vehicle);
						}
						else
						car.Used();
						
						car.Client = _order.Getter;
						if (!car.Save())
						{
							UI.Error(Program.Session.LastException, null);
						}
					}
					
					Categories.Assign(_vehicle);

				
				}
				


		}


		/// <summary>
		/// With no parent the window is a modal dialog over the primary window and the call blocks
		/// until it closes. Otherwise it is shown modeless, owned by the parent, with the parent's
		/// events wired.
		/// </summary>
		public void Browse(Order order, Form parent)
		{
			_order = order;
			if (parent == null)
			{
				
				this.ShowDialog(UI.PrimaryWindow);
			}
			else
			{
				_parent = parent;
				WireParent();
				this.Show(_parent);
			}
		}

		void WireParent()
		{
			_parent.FormClosing += _parent_FormClosing;
			_parent.VisibleChanged += _parent_VisibleChanged;
			_parent.Activated += _parent_Activated;
			_parent.Deactivate += _parent_Deactivate;
		}

		private void _parent_Deactivate(object sender, EventArgs e)
		{
			// Activating this window or a window it owns also deactivates the parent, so the check
			// waits until the new window is active.
			this.BeginInvoke((Action)(() =>
			{
				if (IsDisposed || _parent == null)
					return;
				// ActiveForm is null when another application takes focus, so that case also hides
				// this window.
				Form active = Form.ActiveForm;
				if (active == this || active == _parent || (active != null && active.Owner == this))
					return;
				this.Visible = false;
			}));
		}

		private void _parent_Activated(object sender, EventArgs e)
		{
			this.Visible = true;
		}

		private void _parent_VisibleChanged(object sender, EventArgs e)
		{
			this.Visible = _parent.Visible;
		}

		/// <summary>
		/// Safe to call twice; it runs from both the parent's FormClosing and this form's own
		/// FormClosing.
		/// </summary>
		void UnWireParent()
		{
			if (_parent == null)
				return;
			_parent.FormClosing -= _parent_FormClosing;
			_parent.VisibleChanged -= _parent_VisibleChanged;
			_parent.Activated -= _parent_Activated;
			_parent.Deactivate -= _parent_Deactivate;
			_parent = null;
		}

		

		/// <summary>
		/// Unwiring first leaves _parent null, so the UnWireParent call from this form's own
		/// closing handler returns at once.
		/// </summary>
		private void _parent_FormClosing(object sender, FormClosingEventArgs e)
		{
			UnWireParent();
			this.Close();
		}

		private void Categories_Selected(Vehicle vehicle, UnitCategory category)
		{
			_category = category;
			UnitList.LoadCategory(_vehicle, _category);
		}

		private void lblCar_SizeChanged(object sender, EventArgs e)
		{
			tapCatalog.Padding = new Padding(0, lblCar.Top + lblCar.Height + 6, 0, 0);
		}

		/// <summary>
		/// The details are loaded for the stored _vehicle, not the event's vehicle argument. The
		/// illustration window is updated only while it is open.
		/// </summary>
		private void UnitList_Selected(Vehicle vehicle, UnitCategory category, Unit unit)
		{
			_unit = unit;
			DetailsList.Assign(_vehicle, _unit);

			if (_illustation!=null && !_illustation.IsDisposed)
			{
				_illustation.ShowIt(vehicle, category, unit);
			}
		}

		/// <summary>
		/// For example, three items give the caption "Корзина [3]" and an empty basket gives plain
		/// "Корзина".
		/// </summary>
		void RefreshBasketTitle()
		{
			if (_basket.Count > 0)
			{
				tapBasket.Caption = $"Корзина [{_basket.Count}]";
			}
			else
				tapBasket.Caption = "Корзина";
			grdBasket.RefreshDataSource();
		}

		/// <summary>
		/// A detail is skipped when an item with the same OEM already exists for the current
		/// vehicle's brand, so each brand and OEM pair appears once.
		/// </summary>
		private void DetailsList_Basket(Detail detail)
		{
			foreach (var i in _basket)
			{
				if (i.OEM == detail.OEM && _vehicle.Brand == i.Brand)
					return;
			}
			BasketItem item = new BasketItem(detail, _vehicle);
			_basket.Add(item);
			RefreshBasketTitle();
		}

		/// <summary>
		/// The basket grid stays disabled during the await so the focus cannot move while the
		/// crosses grid is filling. Errors are shown, and the panel and grid are restored
		/// afterwards.
		/// </summary>
		private async void grvBasket_FocusedRowChanged(object sender, FocusedRowChangedEventArgs e)
		{
			grdBasket.Enabled = false;
			prgLoading.Show();
			_basketItem = (BasketItem)grvBasket.GetRow(e.FocusedRowHandle);
			try
			{
				List<GoodEnd> items = await FindGoods(_basketItem);
				grdCrosses.DataSource = items;
			}
			catch(Exception ex)
			{
				UI.Error(ex, null);
			}
			prgLoading.Hide();
			grdBasket.Enabled = true;
		}

		/// <summary>
		/// Doubles single quotes so the value fits inside a quoted T-SQL literal; for example
		/// O'Neil becomes O''Neil, and null becomes an empty string.
		/// </summary>
		static string EscapeSql(string value)
		{
			return (value ?? "").Replace("'", "''");
		}

		/// <summary>
		/// Results are cached in item.Ends, so each basket item is looked up once. The cache is
		/// stored even when the list is empty or the catalog call reports an error.
		/// </summary>
		async System.Threading.Tasks.Task<List<GoodEnd>> FindGoods(BasketItem item)
		{
			if (item.Ends == null)
			{
				bool havequick = false;
				List<GoodEnd> items = new List<GoodEnd>();
				Program.Session.ExecuteReader($"exec dbo.import_getendsquick '{EscapeSql(item.Brand)}', '{EscapeSql(item.OEM)}', {DevisionServices.CurrentDevision.Warehouse}", (result) =>
				{
					if (result.IsOk)
					{
						while (result.Read())
						{
							// A result set whose first column is named "result" ends the read, and
							// no goods are taken from it.
							if (result.Reader.GetName(0) == "result")
							{
								
								return;
							}
							havequick = true;
							GoodEnd e = new GoodEnd(result);
							items.Add(e);
						}
					}
				});
				// Without quick rows, the catalog service supplies cross brand and OEM pairs, and
				// dbo.import_getends is run with them in a table variable.
				if (!havequick)
				{
					using (System.Threading.CancellationTokenSource cts = new System.Threading.CancellationTokenSource())
					{
						System.Threading.CancellationToken ctsToken = cts.Token;

						await API.Execute(
							new FindCrosses() { Brand = item.Brand, OEM = item.OEM },
							(result) =>
							{
								if (result.IsOK)
								{
									var reply = result.Deserialize<FindCrossesResult>();
									string couples = "";
									foreach (var i in reply.Crosses)
									{
										// For example, crosses (A,1) and (B,2) give "('A', '1'),
										// ('B', '2')". With no crosses, the insert is omitted and
										// the table variable stays empty.
										couples += (couples == "" ? "" : ", ") + $"('{EscapeSql(i.Brand)}', '{EscapeSql(i.OEM)}')";
									}
									string insert = couples == "" ? "" : $"insert into @couples values {couples}";

									Program.Session.ExecuteReader($@"declare @couples as dbo.import_brandoem
    {insert}
    exec  dbo.import_getends '{EscapeSql(item.Brand)}', '{EscapeSql(item.OEM)}', @couples, {DevisionServices.CurrentDevision.Warehouse}", (c) =>
									{

										if (c.IsOk)
										{
											while (c.Read())
											{
												GoodEnd e = new GoodEnd(c);
												items.Add(e);
											}
										}
									});


								}
								else
								if (result.Is(typeof(CatalogError)))
								{
									var error = result.Deserialize<CatalogError>();
									UI.Error(error.Description, this);

								}
								else
								{
									UI.Error(result.Error, this);
								}
							}
							, ctsToken);

						cts.Dispose();
					}
				}
				item.Ends = items;
			}
			return item.Ends;
		}

		/// <summary>
		/// Each left double-click adds one unit of the clicked good. The basket item is marked
		/// InOrder, and the grid is refreshed only the first time.
		/// </summary>
		private void gridView1_RowClick(object sender, RowClickEventArgs e)
		{
			if (e.Button == System.Windows.Forms.MouseButtons.Left && e.Clicks == 2)
			{
				AddGood(_order, (GoodEnd)gridView1.GetRow(e.RowHandle));
				if (!_basketItem.InOrder)
				{
					_basketItem.InOrder = true;
					grdBasket.RefreshDataSource();
				}
			}
		}

		/// <summary>
		/// Matches an existing order line by Code against the good's ID and adds 1 to its count.
		/// Otherwise it creates a one-unit line from GoodData, with Price set to LowPrice and
		/// DiscountedPrice starting at SalePrice.
		/// </summary>
		internal static void AddGood(Order _order, GoodEnd item)
		{
				OrderEntry entry = null;
				foreach (OrderEntry i in _order.Items)
				{
					if (i.Code == item.ID)
					{
						entry = i;
						break;
					}
				}
				if (entry == null)
				{
					GoodData g = new GoodData(item.ID);
					entry = new OrderEntry(0)
					{
						Code = item.ID,
						GoodData = g,
						Art = g.Art,
						Name = g.Name,
						CountryCode = g.CountryCode,
						CountryName = g.CountryName,
						CustomDeclaration = g.CustomDeclaration,
						Price = g.LowPrice,
						SalePrice = g.SalePrice,
						DiscountedPrice = g.SalePrice,
						Ed = g.Ed,
						EntryType = g.EntryType,
						Count = 1,
						Devision = DevisionServices.CurrentDevision.ID,
						Order = _order.ID,
						BrandID = item.BrandID,
						BrandName = item.Brand
					};
					_order.AddItem(entry);
				}
				else
				{
					entry.Count += 1;
					_order.ChangeItem(entry);
				}
		}

		/// <summary>
		/// Unwires the parent and closes the illustration window so it does not outlive this form.
		/// </summary>
		private void frmLaximoBrowser_FormClosing(object sender, FormClosingEventArgs e)
		{
			UnWireParent();
			if (_illustation!=null && !_illustation.IsDisposed)
			{
				_illustation.Close();
				_illustation.Dispose();
			}
		}

		/// <summary>
		/// Before any vehicle is chosen the label acts like the select link; after that it opens
		/// the vehicle info window.
		/// </summary>
		private void lblCar_Click(object sender, EventArgs e)
		{
			if (_vehicle == null)
				hyperlinkLabelControl1_Click(sender,e);
			else
			{
				frmVehicleInfo frm = new frmVehicleInfo();
				frm.Show(_vehicle, this);
			}
		}

		private void UnitList_ShowIllustration(Vehicle vehicle, UnitCategory category, Unit unit)
		{
			if (_illustation == null || _illustation.IsDisposed)
			{
				_illustation = new frmIllustration();
				_illustation.Show(this);
			}
			_illustation.ShowIt(vehicle, category, unit);
		}

		/// <summary>
		/// Basket row shown in grdBasket: OEM and Name come from the catalog detail, and Brand
		/// comes from the vehicle the detail was added for. Ends holds the cached stock lookup.
		/// </summary>
		class BasketItem
		{
			vm.catalog.shared.Models.Detail _detail;
			vm.catalog.shared.Models.Vehicle _vehicle;
			public int ID { get; set; }

			public string OEM { get => _detail.OEM; }
			public string Brand { get => _vehicle.Brand; }
			public string Name { get => _detail.Name; }
			public bool InOrder { get; set; }

			public BasketItem(vm.catalog.shared.Models.Detail detail, vm.catalog.shared.Models.Vehicle vehicle)
			{
				_detail = detail;
				_vehicle = vehicle;
			}
			public List<GoodEnd> Ends { get; set; }
			public BasketItem()
			{

			}
			public BasketItem(Session.ReaderArgs reader)
			{


			}

			public bool Save()
			{
				return false;
			}

		}
	}
}
