#pragma warning disable 1591

namespace Emp.Models
{
	using System.Data.Linq;
	using System.Data.Linq.Mapping;
	using System.Data;
	using System.Linq.Expressions;
	using System.ComponentModel;
	using System;
	using System.Data.Linq.SqlClient;

	/// <summary>
	/// The mapping only takes effect when a DataContext works with this class, for example through
	/// GetTable&lt;单请C&gt;(). Because the class implements INotifyPropertyChanging, the change
	/// tracker can wait for the first PropertyChanging before copying a row's original values,
	/// instead of copying every loaded row up front.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.单请C")]
	public class 单请C : INotifyPropertyChanging, INotifyPropertyChanged
	{
		
		/// <summary>
		/// Shared by every instance and every setter. The changing event carries no property name,
		/// so one args object serves all calls and no allocation happens per change. Handlers that
		/// need the name must use PropertyChanged.
		/// </summary>
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		/// <summary>
		/// Each backing field is named in a Storage setting below, so LINQ to SQL writes the fields
		/// directly when it materializes a row. Loading from the database therefore raises no
		/// change events and marks nothing as modified.
		/// </summary>
		private int _ID;
		
		private int _单ID;
		
		/// <summary>
		/// short matches the SmallInt key column, so 序号 can only hold -32768 to 32767, and a larger
		/// number cannot even be assigned.
		/// </summary>
		private short _序号;
		
		private System.Nullable<int> _资源ID;
		
		private string _资源编号;
		
		private string _名称与规格;
		
		private string _单位;
		
		private string _用途;
		
		private string _供方名称;
		
		private System.Nullable<int> _供方ID;
		
		private System.Nullable<decimal> _数量;
		
		private System.Nullable<decimal> _旧单价;
		
		private System.Nullable<decimal> _单价;
		
		private System.Nullable<decimal> _合价;
		
		private string _桩号;
		
		private string _备注;
		
		private string _加工类型;
		
		private System.Nullable<decimal> _理论量;
		
		private System.Nullable<decimal> _损耗系数;
		
		private System.Nullable<decimal> _损耗量;
		
		private System.Nullable<decimal> _需用总量;
		
		private System.Nullable<decimal> _量差;
		
		private System.Nullable<int> _bi;
		
		private string _部位名称;
		
		private string _图号;
		
		private System.Nullable<int> _项目ID;
		
		private string _项目编码;
		
		private string _钢筋编号;
		
		private string _设计规格;
		
		private string _加工规格;
		
		private System.Nullable<int> _设计单根长cm;
		
		private System.Nullable<short> _设计根数;
		
		private System.Nullable<decimal> _设计共长m;
		
		private System.Nullable<int> _设计共重kg;
		
		private System.Nullable<int> _实际单根长cm;
		
		private System.Nullable<short> _实际根数;
		
		private System.Nullable<decimal> _实际共长m;
		
		private System.Nullable<int> _实际共重kg;
		
		private System.Nullable<int> _实际总重kg;
		
		private System.Nullable<System.DateTime> _计划出库时间;
		
		private System.Nullable<System.DateTime> _完成加工时间;
		
		private System.Nullable<decimal> _设计直径mm;
		
		private System.Nullable<decimal> _实际直径mm;

    /// <summary>
    /// Leaves every field at its default: ID, 单ID and 序号 start at 0, and all strings and nullable
    /// values start at null. A new row needs a 单ID and 序号 pair that no other row has, since
    /// together they form the key. ID may stay 0 because the database assigns it.
    /// </summary>
    public 单请C()
		{
		}
		
		/// <summary>
		/// ID is an IDENTITY column outside the key. IsDbGenerated keeps it out of the INSERT, and
		/// AutoSync.Always makes LINQ to SQL read the database value back into _ID after each
		/// insert and update.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ID", AutoSync=AutoSync.Always, DbType="Int NOT NULL IDENTITY", IsDbGenerated=true)]
		public int ID
		{
			get
			{
				return this._ID;
			}
			set
			{
				// Guard shared by every setter: assigning the current value raises no events and
				// leaves the entity unmodified in the change tracker. For the nullable properties,
				// null compared with null counts as equal, and null compared with any value counts
				// as different. Strings compare by content, so assigning an equal but separate
				// string also does nothing.
				if ((this._ID != value))
				{
					// Order matters in every setter. PropertyChanging must fire while the field
					// still holds the old value, so the tracker can snapshot the original row.
					// Raising it after the assignment would let the snapshot capture the new value
					// instead.
					this.SendPropertyChanging();
					this._ID = value;
					// The name passed here must match the property name exactly, since handlers
					// such as data binding match on it.
					this.SendPropertyChanged("ID");
				}
			}
		}
		
		/// <summary>
		/// 单ID and 序号 together form the composite primary key, and LINQ to SQL identifies the row
		/// by this pair. It does not accept a change to a key member of a tracked entity, so set
		/// both before the row is attached or inserted.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单ID", DbType="Int NOT NULL", IsPrimaryKey=true)]
		public int 单ID
		{
			get
			{
				return this._单ID;
			}
			set
			{
				if ((this._单ID != value))
				{
					this.SendPropertyChanging();
					this._单ID = value;
					this.SendPropertyChanged("单ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_序号", DbType="SmallInt NOT NULL", IsPrimaryKey=true)]
		public short 序号
		{
			get
			{
				return this._序号;
			}
			set
			{
				if ((this._序号 != value))
				{
					this.SendPropertyChanging();
					this._序号 = value;
					this.SendPropertyChanged("序号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_资源ID", DbType="Int")]
		public System.Nullable<int> 资源ID
		{
			get
			{
				return this._资源ID;
			}
			set
			{
				if ((this._资源ID != value))
				{
					this.SendPropertyChanging();
					this._资源ID = value;
					this.SendPropertyChanged("资源ID");
				}
			}
		}
		
		/// <summary>
		/// VarChar columns store non-Unicode text in the database code page, unlike the NVarChar
		/// columns; characters outside that page may not survive a round trip. The setter does not
		/// check length, so a value longer than 10 characters is rejected only by the database when
		/// changes are submitted.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_资源编号", DbType="VarChar(10)")]
		public string 资源编号
		{
			get
			{
				return this._资源编号;
			}
			set
			{
				if ((this._资源编号 != value))
				{
					this.SendPropertyChanging();
					this._资源编号 = value;
					this.SendPropertyChanged("资源编号");
				}
			}
		}
		
		/// <summary>
		/// NVarChar(80) keeps Unicode text of up to 80 characters. As with every string column
		/// here, the limit is enforced by the database rather than by this setter, and an empty
		/// string is stored as empty, distinct from null.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_名称与规格", DbType="NVarChar(80)")]
		public string 名称与规格
		{
			get
			{
				return this._名称与规格;
			}
			set
			{
				if ((this._名称与规格 != value))
				{
					this.SendPropertyChanging();
					this._名称与规格 = value;
					this.SendPropertyChanged("名称与规格");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单位", DbType="NVarChar(6)")]
		public string 单位
		{
			get
			{
				return this._单位;
			}
			set
			{
				if ((this._单位 != value))
				{
					this.SendPropertyChanging();
					this._单位 = value;
					this.SendPropertyChanged("单位");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_用途", DbType="NVarChar(16)")]
		public string 用途
		{
			get
			{
				return this._用途;
			}
			set
			{
				if ((this._用途 != value))
				{
					this.SendPropertyChanging();
					this._用途 = value;
					this.SendPropertyChanged("用途");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_供方名称", DbType="NVarChar(24)")]
		public string 供方名称
		{
			get
			{
				return this._供方名称;
			}
			set
			{
				if ((this._供方名称 != value))
				{
					this.SendPropertyChanging();
					this._供方名称 = value;
					this.SendPropertyChanged("供方名称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_供方ID", DbType="Int")]
		public System.Nullable<int> 供方ID
		{
			get
			{
				return this._供方ID;
			}
			set
			{
				if ((this._供方ID != value))
				{
					this.SendPropertyChanging();
					this._供方ID = value;
					this.SendPropertyChanged("供方ID");
				}
			}
		}
		
		/// <summary>
		/// Money columns keep four decimal places. A 数量 of 1.23456 does not survive storage
		/// unchanged: after a reload it comes back with only four decimal places, while the
		/// in-memory value keeps all digits until then. The same holds for every Money column
		/// below.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_数量", DbType="Money")]
		public System.Nullable<decimal> 数量
		{
			get
			{
				return this._数量;
			}
			set
			{
				if ((this._数量 != value))
				{
					this.SendPropertyChanging();
					this._数量 = value;
					this.SendPropertyChanged("数量");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_旧单价", DbType="Money")]
		public System.Nullable<decimal> 旧单价
		{
			get
			{
				return this._旧单价;
			}
			set
			{
				if ((this._旧单价 != value))
				{
					this.SendPropertyChanging();
					this._旧单价 = value;
					this.SendPropertyChanged("旧单价");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_单价", DbType="Money")]
		public System.Nullable<decimal> 单价
		{
			get
			{
				return this._单价;
			}
			set
			{
				if ((this._单价 != value))
				{
					this.SendPropertyChanging();
					this._单价 = value;
					this.SendPropertyChanged("单价");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合价", DbType="Money")]
		public System.Nullable<decimal> 合价
		{
			get
			{
				return this._合价;
			}
			set
			{
				if ((this._合价 != value))
				{
					this.SendPropertyChanging();
					this._合价 = value;
					this.SendPropertyChanged("合价");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_桩号", DbType="VarChar(24)")]
		public string 桩号
		{
			get
			{
				return this._桩号;
			}
			set
			{
				if ((this._桩号 != value))
				{
					this.SendPropertyChanging();
					this._桩号 = value;
					this.SendPropertyChanged("桩号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_备注", DbType="NVarChar(32)")]
		public string 备注
		{
			get
			{
				return this._备注;
			}
			set
			{
				if ((this._备注 != value))
				{
					this.SendPropertyChanging();
					this._备注 = value;
					this.SendPropertyChanged("备注");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_加工类型", DbType="NVarChar(16)")]
		public string 加工类型
		{
			get
			{
				return this._加工类型;
			}
			set
			{
				if ((this._加工类型 != value))
				{
					this.SendPropertyChanging();
					this._加工类型 = value;
					this.SendPropertyChanged("加工类型");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_理论量", DbType="Money")]
		public System.Nullable<decimal> 理论量
		{
			get
			{
				return this._理论量;
			}
			set
			{
				if ((this._理论量 != value))
				{
					this.SendPropertyChanging();
					this._理论量 = value;
					this.SendPropertyChanged("理论量");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_损耗系数", DbType="Money")]
		public System.Nullable<decimal> 损耗系数
		{
			get
			{
				return this._损耗系数;
			}
			set
			{
				if ((this._损耗系数 != value))
				{
					this.SendPropertyChanging();
					this._损耗系数 = value;
					this.SendPropertyChanged("损耗系数");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_损耗量", DbType="Money")]
		public System.Nullable<decimal> 损耗量
		{
			get
			{
				return this._损耗量;
			}
			set
			{
				if ((this._损耗量 != value))
				{
					this.SendPropertyChanging();
					this._损耗量 = value;
					this.SendPropertyChanged("损耗量");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_需用总量", DbType="Money")]
		public System.Nullable<decimal> 需用总量
		{
			get
			{
				return this._需用总量;
			}
			set
			{
				if ((this._需用总量 != value))
				{
					this.SendPropertyChanging();
					this._需用总量 = value;
					this.SendPropertyChanged("需用总量");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_量差", DbType="Money")]
		public System.Nullable<decimal> 量差
		{
			get
			{
				return this._量差;
			}
			set
			{
				if ((this._量差 != value))
				{
					this.SendPropertyChanging();
					this._量差 = value;
					this.SendPropertyChanged("量差");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_bi", DbType="Int")]
		public System.Nullable<int> bi
		{
			get
			{
				return this._bi;
			}
			set
			{
				if ((this._bi != value))
				{
					this.SendPropertyChanging();
					this._bi = value;
					this.SendPropertyChanged("bi");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_部位名称", DbType="NVarChar(20)")]
		public string 部位名称
		{
			get
			{
				return this._部位名称;
			}
			set
			{
				if ((this._部位名称 != value))
				{
					this.SendPropertyChanging();
					this._部位名称 = value;
					this.SendPropertyChanged("部位名称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_图号", DbType="VarChar(10)")]
		public string 图号
		{
			get
			{
				return this._图号;
			}
			set
			{
				if ((this._图号 != value))
				{
					this.SendPropertyChanging();
					this._图号 = value;
					this.SendPropertyChanged("图号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_项目ID", DbType="Int")]
		public System.Nullable<int> 项目ID
		{
			get
			{
				return this._项目ID;
			}
			set
			{
				if ((this._项目ID != value))
				{
					this.SendPropertyChanging();
					this._项目ID = value;
					this.SendPropertyChanged("项目ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_项目编码", DbType="VarChar(20)")]
		public string 项目编码
		{
			get
			{
				return this._项目编码;
			}
			set
			{
				if ((this._项目编码 != value))
				{
					this.SendPropertyChanging();
					this._项目编码 = value;
					this.SendPropertyChanged("项目编码");
				}
			}
		}
		
		/// <summary>
		/// VarChar(4) is the narrowest text column in this class, so a fifth character fails at
		/// submit, not at assignment.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_钢筋编号", DbType="VarChar(4)")]
		public string 钢筋编号
		{
			get
			{
				return this._钢筋编号;
			}
			set
			{
				if ((this._钢筋编号 != value))
				{
					this.SendPropertyChanging();
					this._钢筋编号 = value;
					this.SendPropertyChanged("钢筋编号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_设计规格", DbType="NVarChar(8)")]
		public string 设计规格
		{
			get
			{
				return this._设计规格;
			}
			set
			{
				if ((this._设计规格 != value))
				{
					this.SendPropertyChanging();
					this._设计规格 = value;
					this.SendPropertyChanged("设计规格");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_加工规格", DbType="NVarChar(8)")]
		public string 加工规格
		{
			get
			{
				return this._加工规格;
			}
			set
			{
				if ((this._加工规格 != value))
				{
					this.SendPropertyChanging();
					this._加工规格 = value;
					this.SendPropertyChanged("加工规格");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_设计单根长cm", DbType="Int")]
		public System.Nullable<int> 设计单根长cm
		{
			get
			{
				return this._设计单根长cm;
			}
			set
			{
				if ((this._设计单根长cm != value))
				{
					this.SendPropertyChanging();
					this._设计单根长cm = value;
					this.SendPropertyChanged("设计单根长cm");
				}
			}
		}
		
		/// <summary>
		/// SmallInt in the database and short here, so counts above 32767 cannot be assigned at
		/// all, unlike the Int length and weight columns.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_设计根数", DbType="SmallInt")]
		public System.Nullable<short> 设计根数
		{
			get
			{
				return this._设计根数;
			}
			set
			{
				if ((this._设计根数 != value))
				{
					this.SendPropertyChanging();
					this._设计根数 = value;
					this.SendPropertyChanged("设计根数");
				}
			}
		}
		
		/// <summary>
		/// Lengths in metres use Money and keep four decimal places, while the weight columns below
		/// are Int and hold whole kilograms only. A computed weight of 12.6 must be converted by
		/// the caller before assignment, since C# has no implicit conversion from decimal to int.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_设计共长m", DbType="Money")]
		public System.Nullable<decimal> 设计共长m
		{
			get
			{
				return this._设计共长m;
			}
			set
			{
				if ((this._设计共长m != value))
				{
					this.SendPropertyChanging();
					this._设计共长m = value;
					this.SendPropertyChanged("设计共长m");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_设计共重kg", DbType="Int")]
		public System.Nullable<int> 设计共重kg
		{
			get
			{
				return this._设计共重kg;
			}
			set
			{
				if ((this._设计共重kg != value))
				{
					this.SendPropertyChanging();
					this._设计共重kg = value;
					this.SendPropertyChanged("设计共重kg");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_实际单根长cm", DbType="Int")]
		public System.Nullable<int> 实际单根长cm
		{
			get
			{
				return this._实际单根长cm;
			}
			set
			{
				if ((this._实际单根长cm != value))
				{
					this.SendPropertyChanging();
					this._实际单根长cm = value;
					this.SendPropertyChanged("实际单根长cm");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_实际根数", DbType="SmallInt")]
		public System.Nullable<short> 实际根数
		{
			get
			{
				return this._实际根数;
			}
			set
			{
				if ((this._实际根数 != value))
				{
					this.SendPropertyChanging();
					this._实际根数 = value;
					this.SendPropertyChanged("实际根数");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_实际共长m", DbType="Money")]
		public System.Nullable<decimal> 实际共长m
		{
			get
			{
				return this._实际共长m;
			}
			set
			{
				if ((this._实际共长m != value))
				{
					this.SendPropertyChanging();
					this._实际共长m = value;
					this.SendPropertyChanged("实际共长m");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_实际共重kg", DbType="Int")]
		public System.Nullable<int> 实际共重kg
		{
			get
			{
				return this._实际共重kg;
			}
			set
			{
				if ((this._实际共重kg != value))
				{
					this.SendPropertyChanging();
					this._实际共重kg = value;
					this.SendPropertyChanged("实际共重kg");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_实际总重kg", DbType="Int")]
		public System.Nullable<int> 实际总重kg
		{
			get
			{
				return this._实际总重kg;
			}
			set
			{
				if ((this._实际总重kg != value))
				{
					this.SendPropertyChanging();
					this._实际总重kg = value;
					this.SendPropertyChanged("实际总重kg");
				}
			}
		}
		
		/// <summary>
		/// SmallDateTime keeps time to the minute. Seconds are rounded off when the value is
		/// stored, so a DateTime read back after a reload can differ from the one assigned. Its
		/// range is also narrower than DateTime's, and a value outside it fails at submit.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_计划出库时间", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 计划出库时间
		{
			get
			{
				return this._计划出库时间;
			}
			set
			{
				if ((this._计划出库时间 != value))
				{
					this.SendPropertyChanging();
					this._计划出库时间 = value;
					this.SendPropertyChanged("计划出库时间");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_完成加工时间", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 完成加工时间
		{
			get
			{
				return this._完成加工时间;
			}
			set
			{
				if ((this._完成加工时间 != value))
				{
					this.SendPropertyChanging();
					this._完成加工时间 = value;
					this.SendPropertyChanged("完成加工时间");
				}
			}
		}
		
		/// <summary>
		/// Diameters share the four-decimal Money limit of the other measured quantities.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_设计直径mm", DbType="Money")]
		public System.Nullable<decimal> 设计直径mm
		{
			get
			{
				return this._设计直径mm;
			}
			set
			{
				if ((this._设计直径mm != value))
				{
					this.SendPropertyChanging();
					this._设计直径mm = value;
					this.SendPropertyChanged("设计直径mm");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_实际直径mm", DbType="Money")]
		public System.Nullable<decimal> 实际直径mm
		{
			get
			{
				return this._实际直径mm;
			}
			set
			{
				if ((this._实际直径mm != value))
				{
					this.SendPropertyChanging();
					this._实际直径mm = value;
					this.SendPropertyChanged("实际直径mm");
				}
			}
		}
		
		/// <summary>
		/// Raised with the shared, empty-named args before any field changes. The LINQ to SQL
		/// change tracker subscribes here to learn that the entity is about to be modified.
		/// </summary>
		public event PropertyChangingEventHandler PropertyChanging;
		
		/// <summary>
		/// Raised after the new value is stored and carries the property's name, so listeners can
		/// tell which column changed.
		/// </summary>
		public event PropertyChangedEventHandler PropertyChanged;
		
		/// <summary>
		/// Virtual so a subclass can add behaviour around every setter at once. An override that
		/// skips the base call stops changing notifications, which the tracker relies on to capture
		/// original values.
		/// </summary>
		protected virtual void SendPropertyChanging()
		{
			// With no subscribers the delegate is null, and invoking it would throw
			// NullReferenceException, so the event is raised only when a handler exists.
			if ((this.PropertyChanging != null))
			{
				this.PropertyChanging(this, emptyChangingEventArgs);
			}
		}
		
		/// <summary>
		/// Called last in each setter, after the field already holds the new value, so handlers
		/// reading the property see the updated state.
		/// </summary>
		protected virtual void SendPropertyChanged(String propertyName)
		{
			if ((this.PropertyChanged != null))
			{
				// Unlike the changing event, each call creates new args, because each one carries
				// a different property name.
				this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
			}
		}
	}
}
#pragma warning restore 1591
