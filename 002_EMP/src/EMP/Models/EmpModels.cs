/*
 * Maps each row of the dbo.职员日志 table to a 职员日志 object for LINQ to SQL, with one private field per
 * column and a public property that the Column attribute ties to that field through Storage. LINQ
 * to SQL reads and writes the fields directly when it loads or saves a row. Code that sets a
 * property goes through a setter that compares the new value with the old one, raises
 * PropertyChanging, stores the value and then raises PropertyChanged with the property's name.
 * Those two events are how change tracking and any bound UI learn that a row was edited, and every
 * property setter keeps that fixed order.
 */
using System;
using System.Data;
using System.Data.Linq;
using System.Data.Linq.Mapping;
using System.Linq.Expressions;
using System.ComponentModel;

namespace Emp.Models
{
	/// <summary>
	/// The mapping marks two columns with IsPrimaryKey, 日期 and 职员ID, so LINQ to SQL identifies a
	/// row by that pair and its identity cache keeps one object per pair; ID is an identity column
	/// but is not part of that key.
	/// </summary>
	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.职员日志")]
	public class 职员日志 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		/// <summary>
		/// Shared by every call to SendPropertyChanging. Its property name is empty, so a
		/// PropertyChanging listener learns that the object is about to change but not which
		/// column. No new argument object is allocated per set.
		/// </summary>
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		/// <summary>
		/// The backing fields start at their type defaults: 0 for _ID and _职员ID, DateTime.MinValue
		/// for _日期, and null for strings and nullable types, until a setter or LINQ to SQL assigns
		/// them.
		/// </summary>
		private int _ID;
		
		private string _关键词;
		
		private System.DateTime _日期;
		
		private int _职员ID;
		
		private string _姓名;
		
		private string _j上午;
		
		private string _s上午;
		
		private string _j下午;
		
		private string _s下午;
		
		private string _备注;
		
		private string _点评;
		
		private System.Nullable<System.DateTime> _点评时间;
		
		private System.Nullable<System.DateTime> _上计时间;
		
		private System.Nullable<System.DateTime> _上实时间;
		
		private System.Nullable<System.DateTime> _下计时间;
		
		private System.Nullable<System.DateTime> _下实时间;
		
		private System.Nullable<byte> _事;
		
		private System.Nullable<decimal> _出勤;
		
		private string _计价类别;
		
		private System.Nullable<int> _bi;
		
		private string _部位ID;
		
		private string _部位名称;
		
		private System.Nullable<decimal> _数量;
		
		private string _单位;
		
		private string _组织ID;
		
		private System.Nullable<short> _序号;
		
		private string _分子ID;
		
		private string _分子简称;
		
		private string _部门;
		
		private string _岗位;
		
		private System.Nullable<int> _工程ID;
		
		private string _工程简称;
		
		private string _考勤;
		
		private string _考勤人;
		
		private System.Nullable<System.DateTime> _t01;
		
		private System.Nullable<System.DateTime> _t02;
		
		private System.Nullable<System.DateTime> _t03;
		
		private System.Nullable<System.DateTime> _t04;
		
		private System.Nullable<System.DateTime> _t05;
		
		private System.Nullable<System.DateTime> _t06;
		
		private System.Nullable<System.DateTime> _t07;
		
		private System.Nullable<System.DateTime> _t08;
		
		private System.Nullable<System.DateTime> _t09;
		
		private System.Nullable<System.DateTime> _t10;

		/// <summary>
		/// Sets nothing, so a new instance carries the field defaults. 日期 in particular stays at
		/// DateTime.MinValue, which lies outside the SmallDateTime range, and must be assigned
		/// before the row is inserted.
		/// </summary>
		public 职员日志()
		{
		}

		/// <summary>
		/// The database assigns this value on insert (IsDbGenerated), and AutoSync.Always makes
		/// LINQ to SQL read it back after inserts and updates, so whatever is set here before
		/// saving is replaced by the server's value.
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
				// The equality check skips both events when the same value is written again. For
				// example, setting ID to 5 when it already holds 5 raises neither event, so
				// listeners see no edit.
				if ((this._ID != value))
				{
					// PropertyChanging must fire while the old value is still in the field, so a
					// listener such as the LINQ to SQL change tracker can capture the original
					// before it is overwritten. Moving this call after the assignment would expose
					// the new value instead.
					this.SendPropertyChanging();
					this._ID = value;
					this.SendPropertyChanged("ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_关键词", DbType="NVarChar(20)")]
		public string 关键词
		{
			get
			{
				return this._关键词;
			}
			set
			{
				if ((this._关键词 != value))
				{
					this.SendPropertyChanging();
					this._关键词 = value;
					this.SendPropertyChanged("关键词");
				}
			}
		}
		
		/// <summary>
		/// 日期 is half of the composite key. SmallDateTime covers 1900-01-01 through 2079-06-06 and
		/// stores only to the minute, so a value with seconds is rounded when saved, and the
		/// in-memory value can then differ from what the database holds.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_日期", DbType="SmallDateTime NOT NULL", IsPrimaryKey=true)]
		public System.DateTime 日期
		{
			get
			{
				return this._日期;
			}
			set
			{
				if ((this._日期 != value))
				{
					this.SendPropertyChanging();
					this._日期 = value;
					this.SendPropertyChanged("日期");
				}
			}
		}
		
		/// <summary>
		/// This is the other half of the key. LINQ to SQL does not allow a member that defines an
		/// object's identity to change once the object is tracked, so set both 日期 and 职员ID before
		/// the object is inserted or attached.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_职员ID", DbType="Int NOT NULL", IsPrimaryKey=true)]
		public int 职员ID
		{
			get
			{
				return this._职员ID;
			}
			set
			{
				if ((this._职员ID != value))
				{
					this.SendPropertyChanging();
					this._职员ID = value;
					this.SendPropertyChanged("职员ID");
				}
			}
		}
		
		/// <summary>
		/// CanBeNull=false records that this column rejects null, unlike the other string columns
		/// here, whose attributes leave them nullable. The column holds at most 4 characters.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_姓名", DbType="NVarChar(4) NOT NULL", CanBeNull=false)]
		public string 姓名
		{
			get
			{
				return this._姓名;
			}
			set
			{
				if ((this._姓名 != value))
				{
					this.SendPropertyChanging();
					this._姓名 = value;
					this.SendPropertyChanged("姓名");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_j上午", DbType="NVarChar(255)")]
		public string j上午
		{
			get
			{
				return this._j上午;
			}
			set
			{
				// For strings, != compares contents ordinally. Assigning an equal but separate
				// string raises no events, while null and an empty string count as different
				// values and do raise them.
				if ((this._j上午 != value))
				{
					this.SendPropertyChanging();
					this._j上午 = value;
					this.SendPropertyChanged("j上午");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_s上午", DbType="NVarChar(255)")]
		public string s上午
		{
			get
			{
				return this._s上午;
			}
			set
			{
				if ((this._s上午 != value))
				{
					this.SendPropertyChanging();
					this._s上午 = value;
					this.SendPropertyChanged("s上午");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_j下午", DbType="NVarChar(255)")]
		public string j下午
		{
			get
			{
				return this._j下午;
			}
			set
			{
				if ((this._j下午 != value))
				{
					this.SendPropertyChanging();
					this._j下午 = value;
					this.SendPropertyChanged("j下午");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_s下午", DbType="NVarChar(255)")]
		public string s下午
		{
			get
			{
				return this._s下午;
			}
			set
			{
				if ((this._s下午 != value))
				{
					this.SendPropertyChanging();
					this._s下午 = value;
					this.SendPropertyChanged("s下午");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_备注", DbType="NVarChar(255)")]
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_点评", DbType="NVarChar(128)")]
		public string 点评
		{
			get
			{
				return this._点评;
			}
			set
			{
				if ((this._点评 != value))
				{
					this.SendPropertyChanging();
					this._点评 = value;
					this.SendPropertyChanged("点评");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_点评时间", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 点评时间
		{
			get
			{
				return this._点评时间;
			}
			set
			{
				// The lifted != on Nullable<DateTime> treats two nulls as equal and null versus
				// any date as different. Writing null over null raises nothing, while writing a
				// date over null raises both events.
				if ((this._点评时间 != value))
				{
					this.SendPropertyChanging();
					this._点评时间 = value;
					this.SendPropertyChanged("点评时间");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_上计时间", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 上计时间
		{
			get
			{
				return this._上计时间;
			}
			set
			{
				if ((this._上计时间 != value))
				{
					this.SendPropertyChanging();
					this._上计时间 = value;
					this.SendPropertyChanged("上计时间");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_上实时间", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 上实时间
		{
			get
			{
				return this._上实时间;
			}
			set
			{
				if ((this._上实时间 != value))
				{
					this.SendPropertyChanging();
					this._上实时间 = value;
					this.SendPropertyChanged("上实时间");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_下计时间", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 下计时间
		{
			get
			{
				return this._下计时间;
			}
			set
			{
				if ((this._下计时间 != value))
				{
					this.SendPropertyChanging();
					this._下计时间 = value;
					this.SendPropertyChanged("下计时间");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_下实时间", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 下实时间
		{
			get
			{
				return this._下实时间;
			}
			set
			{
				if ((this._下实时间 != value))
				{
					this.SendPropertyChanging();
					this._下实时间 = value;
					this.SendPropertyChanged("下实时间");
				}
			}
		}
		
		/// <summary>
		/// TinyInt maps to byte, so values are limited to 0 through 255 on both sides.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_事", DbType="TinyInt")]
		public System.Nullable<byte> 事
		{
			get
			{
				return this._事;
			}
			set
			{
				if ((this._事 != value))
				{
					this.SendPropertyChanging();
					this._事 = value;
					this.SendPropertyChanged("事");
				}
			}
		}
		
		/// <summary>
		/// Money maps to decimal, and the column keeps only four decimal places, so a value such as
		/// 0.12345 does not keep its fifth decimal once saved.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_出勤", DbType="Money")]
		public System.Nullable<decimal> 出勤
		{
			get
			{
				return this._出勤;
			}
			set
			{
				if ((this._出勤 != value))
				{
					this.SendPropertyChanging();
					this._出勤 = value;
					this.SendPropertyChanged("出勤");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_计价类别", DbType="NVarChar(8)")]
		public string 计价类别
		{
			get
			{
				return this._计价类别;
			}
			set
			{
				if ((this._计价类别 != value))
				{
					this.SendPropertyChanging();
					this._计价类别 = value;
					this.SendPropertyChanged("计价类别");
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
				// bi follows the nullable pattern: setting it to null when it held a number, or to
				// a number when it was null, raises both events.
				if ((this._bi != value))
				{
					this.SendPropertyChanging();
					this._bi = value;
					this.SendPropertyChanged("bi");
				}
			}
		}
		
		/// <summary>
		/// Unlike the NVarChar columns, VarChar is non-Unicode. Characters that the column's code
		/// page cannot represent may not survive a round trip. The limit is 20 characters.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_部位ID", DbType="VarChar(20)")]
		public string 部位ID
		{
			get
			{
				return this._部位ID;
			}
			set
			{
				if ((this._部位ID != value))
				{
					this.SendPropertyChanging();
					this._部位ID = value;
					this.SendPropertyChanged("部位ID");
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_组织ID", DbType="VarChar(20)")]
		public string 组织ID
		{
			get
			{
				return this._组织ID;
			}
			set
			{
				if ((this._组织ID != value))
				{
					this.SendPropertyChanging();
					this._组织ID = value;
					this.SendPropertyChanged("组织ID");
				}
			}
		}
		
		/// <summary>
		/// SmallInt maps to short, limiting values to -32768 through 32767.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_序号", DbType="SmallInt")]
		public System.Nullable<short> 序号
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子ID", DbType="VarChar(20)")]
		public string 分子ID
		{
			get
			{
				return this._分子ID;
			}
			set
			{
				if ((this._分子ID != value))
				{
					this.SendPropertyChanging();
					this._分子ID = value;
					this.SendPropertyChanged("分子ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子简称", DbType="NVarChar(10)")]
		public string 分子简称
		{
			get
			{
				return this._分子简称;
			}
			set
			{
				if ((this._分子简称 != value))
				{
					this.SendPropertyChanging();
					this._分子简称 = value;
					this.SendPropertyChanged("分子简称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_部门", DbType="NVarChar(10)")]
		public string 部门
		{
			get
			{
				return this._部门;
			}
			set
			{
				if ((this._部门 != value))
				{
					this.SendPropertyChanging();
					this._部门 = value;
					this.SendPropertyChanged("部门");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_岗位", DbType="NVarChar(10)")]
		public string 岗位
		{
			get
			{
				return this._岗位;
			}
			set
			{
				if ((this._岗位 != value))
				{
					this.SendPropertyChanging();
					this._岗位 = value;
					this.SendPropertyChanged("岗位");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程ID", DbType="Int")]
		public System.Nullable<int> 工程ID
		{
			get
			{
				return this._工程ID;
			}
			set
			{
				if ((this._工程ID != value))
				{
					this.SendPropertyChanging();
					this._工程ID = value;
					this.SendPropertyChanged("工程ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程简称", DbType="NVarChar(10)")]
		public string 工程简称
		{
			get
			{
				return this._工程简称;
			}
			set
			{
				if ((this._工程简称 != value))
				{
					this.SendPropertyChanging();
					this._工程简称 = value;
					this.SendPropertyChanged("工程简称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_考勤", DbType="NVarChar(4)")]
		public string 考勤
		{
			get
			{
				return this._考勤;
			}
			set
			{
				if ((this._考勤 != value))
				{
					this.SendPropertyChanging();
					this._考勤 = value;
					this.SendPropertyChanged("考勤");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_考勤人", DbType="NVarChar(4)")]
		public string 考勤人
		{
			get
			{
				return this._考勤人;
			}
			set
			{
				if ((this._考勤人 != value))
				{
					this.SendPropertyChanging();
					this._考勤人 = value;
					this.SendPropertyChanged("考勤人");
				}
			}
		}
		
		/// <summary>
		/// t01 through t10 share one shape: nullable SmallDateTime columns with the same
		/// compare-and-notify setter, so the null handling and minute precision described for 点评时间
		/// and 日期 apply to each of them.
		/// </summary>
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_t01", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> t01
		{
			get
			{
				return this._t01;
			}
			set
			{
				if ((this._t01 != value))
				{
					this.SendPropertyChanging();
					this._t01 = value;
					this.SendPropertyChanged("t01");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_t02", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> t02
		{
			get
			{
				return this._t02;
			}
			set
			{
				if ((this._t02 != value))
				{
					this.SendPropertyChanging();
					this._t02 = value;
					this.SendPropertyChanged("t02");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_t03", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> t03
		{
			get
			{
				return this._t03;
			}
			set
			{
				if ((this._t03 != value))
				{
					this.SendPropertyChanging();
					this._t03 = value;
					this.SendPropertyChanged("t03");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_t04", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> t04
		{
			get
			{
				return this._t04;
			}
			set
			{
				if ((this._t04 != value))
				{
					this.SendPropertyChanging();
					this._t04 = value;
					this.SendPropertyChanged("t04");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_t05", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> t05
		{
			get
			{
				return this._t05;
			}
			set
			{
				if ((this._t05 != value))
				{
					this.SendPropertyChanging();
					this._t05 = value;
					this.SendPropertyChanged("t05");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_t06", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> t06
		{
			get
			{
				return this._t06;
			}
			set
			{
				if ((this._t06 != value))
				{
					this.SendPropertyChanging();
					this._t06 = value;
					this.SendPropertyChanged("t06");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_t07", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> t07
		{
			get
			{
				return this._t07;
			}
			set
			{
				if ((this._t07 != value))
				{
					this.SendPropertyChanging();
					this._t07 = value;
					this.SendPropertyChanged("t07");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_t08", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> t08
		{
			get
			{
				return this._t08;
			}
			set
			{
				if ((this._t08 != value))
				{
					this.SendPropertyChanging();
					this._t08 = value;
					this.SendPropertyChanged("t08");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_t09", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> t09
		{
			get
			{
				return this._t09;
			}
			set
			{
				if ((this._t09 != value))
				{
					this.SendPropertyChanging();
					this._t09 = value;
					this.SendPropertyChanged("t09");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_t10", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> t10
		{
			get
			{
				return this._t10;
			}
			set
			{
				if ((this._t10 != value))
				{
					this.SendPropertyChanging();
					this._t10 = value;
					this.SendPropertyChanged("t10");
				}
			}
		}
		
		/// <summary>
		/// When SendPropertyChanging is not overridden, this event is raised before each change and
		/// always receives the shared argument with an empty name.
		/// </summary>
		public event PropertyChangingEventHandler PropertyChanging;
		
		/// <summary>
		/// Raised after each change with the name of the property that was set, so a data-binding
		/// listener can refresh just that member.
		/// </summary>
		public event PropertyChangedEventHandler PropertyChanged;
		
		/// <summary>
		/// Virtual so a subclass can change how the pre-change notice is sent. Every setter in this
		/// class calls it before writing its field, and it does nothing when there are no
		/// subscribers.
		/// </summary>
		protected virtual void SendPropertyChanging()
		{
			if ((this.PropertyChanging != null))
			{
				this.PropertyChanging(this, emptyChangingEventArgs);
			}
		}
		
		/// <summary>
		/// Builds a fresh PropertyChangedEventArgs on each call, carrying the name string the
		/// setter passed. Those names are literals that must be kept equal to the property names,
		/// because a renamed property with a stale string would notify listeners about a member
		/// that no longer exists.
		/// </summary>
		protected virtual void SendPropertyChanged(String propertyName)
		{
			if ((this.PropertyChanged != null))
			{
				this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
			}
		}
	}
}
