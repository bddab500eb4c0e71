namespace Emp.Models
{
	using System.Data.Linq;
	using System.Data.Linq.Mapping;
	using System.Data;
	using System.Linq.Expressions;
	using System.ComponentModel;
	using System;

	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.发料单")]
	public class 发料单 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		
		private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
		
		private short _zi;
		
		private System.Nullable<int> _工程ID;
		
		private System.Nullable<int> _bi;
		
		private string _书号;
		
		private string _编号;
		
		private int _ID;
		
		private string _类别;
		
		private System.DateTime _日期;
		
		private System.Nullable<decimal> _总金额;
		
		private string _备注;
		
		private System.Nullable<bool> _退;
		
		private System.Nullable<int> _入单ID;
		
		private System.Nullable<int> _设备ID;
		
		private string _领方ID;
		
		private System.Nullable<byte> _报次;
		
		private System.Nullable<bool> _直出;
		
		private string _入库单号;
		
		private System.Nullable<int> _保修ID;
		
		private string _修次编号;
		
		private string _分子简称;
		
		private string _部位名称;
		
		private string _设备名称;
		
		private string _领料单位;
		
		private System.Nullable<int> _书ID;
		
		private System.Nullable<decimal> _税率;
		
		private string _供方名称;
		
		private System.Nullable<int> _合同ID;
		
		private string _合同编号;
		
		private System.Nullable<int> _项目ID;
		
		private string _项目编码;
		
		private System.Nullable<int> _配比单ID;
		
		private string _工程编号;
		
		private System.Nullable<System.DateTime> _签批日期;
		
		private System.Nullable<bool> _待签;
		
		private string _待签岗位;
		
		private string _部项全称;
		
		private string _部位ID;
		
		private string _经办人;
		
		private string _部门;
		
		private short _gz;
		
		private string _设备编号;
		
		private System.Nullable<int> _加工单ID;
		
		private System.Nullable<int> _凭证ID;
		
		private string _凭证编号;
		
		private System.Nullable<decimal> _金额;
		
		private System.Nullable<decimal> _税额;
		
		private System.Nullable<bool> _显示;
		
		private System.Nullable<bool> _发出;
		
		private System.Nullable<bool> _生效;
		
		private string _工程名称;
		
		private System.Nullable<int> _入库单ID;
		
		private System.Nullable<byte> _LbXh;
		
		private System.Nullable<byte> _BwXh;
		
		private System.Nullable<int> _资源;
		
    public 发料单()
		{
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_zi", DbType="SmallInt NOT NULL")]
		public short zi
		{
			get
			{
				return this._zi;
			}
			set
			{
				if ((this._zi != value))
				{
					this.SendPropertyChanging();
					this._zi = value;
					this.SendPropertyChanged("zi");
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_书号", DbType="NVarChar(10)")]
		public string 书号
		{
			get
			{
				return this._书号;
			}
			set
			{
				if ((this._书号 != value))
				{
					this.SendPropertyChanging();
					this._书号 = value;
					this.SendPropertyChanged("书号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_编号", DbType="VarChar(10) NOT NULL", CanBeNull=false)]
		public string 编号
		{
			get
			{
				return this._编号;
			}
			set
			{
				if ((this._编号 != value))
				{
					this.SendPropertyChanging();
					this._编号 = value;
					this.SendPropertyChanged("编号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_ID", AutoSync=AutoSync.OnInsert, DbType="Int NOT NULL IDENTITY", IsPrimaryKey=true, IsDbGenerated=true)]
		public int ID
		{
			get
			{
				return this._ID;
			}
			set
			{
				if ((this._ID != value))
				{
					this.SendPropertyChanging();
					this._ID = value;
					this.SendPropertyChanged("ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_类别", DbType="NVarChar(10)")]
		public string 类别
		{
			get
			{
				return this._类别;
			}
			set
			{
				if ((this._类别 != value))
				{
					this.SendPropertyChanging();
					this._类别 = value;
					this.SendPropertyChanged("类别");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_日期", DbType="SmallDateTime NOT NULL")]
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_总金额", DbType="Money")]
		public System.Nullable<decimal> 总金额
		{
			get
			{
				return this._总金额;
			}
			set
			{
				if ((this._总金额 != value))
				{
					this.SendPropertyChanging();
					this._总金额 = value;
					this.SendPropertyChanged("总金额");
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_退", DbType="Bit")]
		public System.Nullable<bool> 退
		{
			get
			{
				return this._退;
			}
			set
			{
				if ((this._退 != value))
				{
					this.SendPropertyChanging();
					this._退 = value;
					this.SendPropertyChanged("退");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_入单ID", DbType="Int")]
		public System.Nullable<int> 入单ID
		{
			get
			{
				return this._入单ID;
			}
			set
			{
				if ((this._入单ID != value))
				{
					this.SendPropertyChanging();
					this._入单ID = value;
					this.SendPropertyChanged("入单ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_设备ID", DbType="Int")]
		public System.Nullable<int> 设备ID
		{
			get
			{
				return this._设备ID;
			}
			set
			{
				if ((this._设备ID != value))
				{
					this.SendPropertyChanging();
					this._设备ID = value;
					this.SendPropertyChanged("设备ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_领方ID", DbType="VarChar(15)")]
		public string 领方ID
		{
			get
			{
				return this._领方ID;
			}
			set
			{
				if ((this._领方ID != value))
				{
					this.SendPropertyChanging();
					this._领方ID = value;
					this.SendPropertyChanged("领方ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_报次", DbType="TinyInt")]
		public System.Nullable<byte> 报次
		{
			get
			{
				return this._报次;
			}
			set
			{
				if ((this._报次 != value))
				{
					this.SendPropertyChanging();
					this._报次 = value;
					this.SendPropertyChanged("报次");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_直出", DbType="Bit")]
		public System.Nullable<bool> 直出
		{
			get
			{
				return this._直出;
			}
			set
			{
				if ((this._直出 != value))
				{
					this.SendPropertyChanging();
					this._直出 = value;
					this.SendPropertyChanged("直出");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_入库单号", DbType="VarChar(10)")]
		public string 入库单号
		{
			get
			{
				return this._入库单号;
			}
			set
			{
				if ((this._入库单号 != value))
				{
					this.SendPropertyChanging();
					this._入库单号 = value;
					this.SendPropertyChanged("入库单号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_保修ID", DbType="Int")]
		public System.Nullable<int> 保修ID
		{
			get
			{
				return this._保修ID;
			}
			set
			{
				if ((this._保修ID != value))
				{
					this.SendPropertyChanging();
					this._保修ID = value;
					this.SendPropertyChanged("保修ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_修次编号", DbType="VarChar(10)")]
		public string 修次编号
		{
			get
			{
				return this._修次编号;
			}
			set
			{
				if ((this._修次编号 != value))
				{
					this.SendPropertyChanging();
					this._修次编号 = value;
					this.SendPropertyChanged("修次编号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_分子简称", DbType="NVarChar(10) NOT NULL", CanBeNull=false)]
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_设备名称", DbType="NVarChar(30)")]
		public string 设备名称
		{
			get
			{
				return this._设备名称;
			}
			set
			{
				if ((this._设备名称 != value))
				{
					this.SendPropertyChanging();
					this._设备名称 = value;
					this.SendPropertyChanged("设备名称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_领料单位", DbType="NVarChar(24)")]
		public string 领料单位
		{
			get
			{
				return this._领料单位;
			}
			set
			{
				if ((this._领料单位 != value))
				{
					this.SendPropertyChanging();
					this._领料单位 = value;
					this.SendPropertyChanged("领料单位");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_书ID", DbType="Int")]
		public System.Nullable<int> 书ID
		{
			get
			{
				return this._书ID;
			}
			set
			{
				if ((this._书ID != value))
				{
					this.SendPropertyChanging();
					this._书ID = value;
					this.SendPropertyChanged("书ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_税率", DbType="Money")]
		public System.Nullable<decimal> 税率
		{
			get
			{
				return this._税率;
			}
			set
			{
				if ((this._税率 != value))
				{
					this.SendPropertyChanging();
					this._税率 = value;
					this.SendPropertyChanged("税率");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_供方名称", DbType="NVarChar(32)")]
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同ID", DbType="Int")]
		public System.Nullable<int> 合同ID
		{
			get
			{
				return this._合同ID;
			}
			set
			{
				if ((this._合同ID != value))
				{
					this.SendPropertyChanging();
					this._合同ID = value;
					this.SendPropertyChanged("合同ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_合同编号", DbType="VarChar(20)")]
		public string 合同编号
		{
			get
			{
				return this._合同编号;
			}
			set
			{
				if ((this._合同编号 != value))
				{
					this.SendPropertyChanging();
					this._合同编号 = value;
					this.SendPropertyChanged("合同编号");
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_配比单ID", DbType="Int")]
		public System.Nullable<int> 配比单ID
		{
			get
			{
				return this._配比单ID;
			}
			set
			{
				if ((this._配比单ID != value))
				{
					this.SendPropertyChanging();
					this._配比单ID = value;
					this.SendPropertyChanged("配比单ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程编号", DbType="VarChar(10)")]
		public string 工程编号
		{
			get
			{
				return this._工程编号;
			}
			set
			{
				if ((this._工程编号 != value))
				{
					this.SendPropertyChanging();
					this._工程编号 = value;
					this.SendPropertyChanged("工程编号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_签批日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 签批日期
		{
			get
			{
				return this._签批日期;
			}
			set
			{
				if ((this._签批日期 != value))
				{
					this.SendPropertyChanging();
					this._签批日期 = value;
					this.SendPropertyChanged("签批日期");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签", DbType="Bit")]
		public System.Nullable<bool> 待签
		{
			get
			{
				return this._待签;
			}
			set
			{
				if ((this._待签 != value))
				{
					this.SendPropertyChanging();
					this._待签 = value;
					this.SendPropertyChanged("待签");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_待签岗位", DbType="NVarChar(128)")]
		public string 待签岗位
		{
			get
			{
				return this._待签岗位;
			}
			set
			{
				if ((this._待签岗位 != value))
				{
					this.SendPropertyChanging();
					this._待签岗位 = value;
					this.SendPropertyChanged("待签岗位");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_部项全称", DbType="NVarChar(200)")]
		public string 部项全称
		{
			get
			{
				return this._部项全称;
			}
			set
			{
				if ((this._部项全称 != value))
				{
					this.SendPropertyChanging();
					this._部项全称 = value;
					this.SendPropertyChanged("部项全称");
				}
			}
		}
		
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_经办人", DbType="NVarChar(4)")]
		public string 经办人
		{
			get
			{
				return this._经办人;
			}
			set
			{
				if ((this._经办人 != value))
				{
					this.SendPropertyChanging();
					this._经办人 = value;
					this.SendPropertyChanged("经办人");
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
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_gz", DbType="SmallInt NOT NULL")]
		public short gz
		{
			get
			{
				return this._gz;
			}
			set
			{
				if ((this._gz != value))
				{
					this.SendPropertyChanging();
					this._gz = value;
					this.SendPropertyChanged("gz");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_设备编号", DbType="VarChar(20)")]
		public string 设备编号
		{
			get
			{
				return this._设备编号;
			}
			set
			{
				if ((this._设备编号 != value))
				{
					this.SendPropertyChanging();
					this._设备编号 = value;
					this.SendPropertyChanged("设备编号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_加工单ID", DbType="Int")]
		public System.Nullable<int> 加工单ID
		{
			get
			{
				return this._加工单ID;
			}
			set
			{
				if ((this._加工单ID != value))
				{
					this.SendPropertyChanging();
					this._加工单ID = value;
					this.SendPropertyChanged("加工单ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_凭证ID", DbType="Int")]
		public System.Nullable<int> 凭证ID
		{
			get
			{
				return this._凭证ID;
			}
			set
			{
				if ((this._凭证ID != value))
				{
					this.SendPropertyChanging();
					this._凭证ID = value;
					this.SendPropertyChanged("凭证ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_凭证编号", DbType="VarChar(10)")]
		public string 凭证编号
		{
			get
			{
				return this._凭证编号;
			}
			set
			{
				if ((this._凭证编号 != value))
				{
					this.SendPropertyChanging();
					this._凭证编号 = value;
					this.SendPropertyChanged("凭证编号");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_金额", DbType="Money")]
		public System.Nullable<decimal> 金额
		{
			get
			{
				return this._金额;
			}
			set
			{
				if ((this._金额 != value))
				{
					this.SendPropertyChanging();
					this._金额 = value;
					this.SendPropertyChanged("金额");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_税额", DbType="Money")]
		public System.Nullable<decimal> 税额
		{
			get
			{
				return this._税额;
			}
			set
			{
				if ((this._税额 != value))
				{
					this.SendPropertyChanging();
					this._税额 = value;
					this.SendPropertyChanged("税额");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_显示", DbType="Bit")]
		public System.Nullable<bool> 显示
		{
			get
			{
				return this._显示;
			}
			set
			{
				if ((this._显示 != value))
				{
					this.SendPropertyChanging();
					this._显示 = value;
					this.SendPropertyChanged("显示");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_发出", DbType="Bit")]
		public System.Nullable<bool> 发出
		{
			get
			{
				return this._发出;
			}
			set
			{
				if ((this._发出 != value))
				{
					this.SendPropertyChanging();
					this._发出 = value;
					this.SendPropertyChanged("发出");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_生效", DbType="Bit")]
		public System.Nullable<bool> 生效
		{
			get
			{
				return this._生效;
			}
			set
			{
				if ((this._生效 != value))
				{
					this.SendPropertyChanging();
					this._生效 = value;
					this.SendPropertyChanged("生效");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_工程名称", DbType="NVarChar(64)")]
		public string 工程名称
		{
			get
			{
				return this._工程名称;
			}
			set
			{
				if ((this._工程名称 != value))
				{
					this.SendPropertyChanging();
					this._工程名称 = value;
					this.SendPropertyChanged("工程名称");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_入库单ID", DbType="Int")]
		public System.Nullable<int> 入库单ID
		{
			get
			{
				return this._入库单ID;
			}
			set
			{
				if ((this._入库单ID != value))
				{
					this.SendPropertyChanging();
					this._入库单ID = value;
					this.SendPropertyChanged("入库单ID");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_LbXh", DbType="TinyInt")]
		public System.Nullable<byte> LbXh
		{
			get
			{
				return this._LbXh;
			}
			set
			{
				if ((this._LbXh != value))
				{
					this.SendPropertyChanging();
					this._LbXh = value;
					this.SendPropertyChanged("LbXh");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_BwXh", DbType="TinyInt")]
		public System.Nullable<byte> BwXh
		{
			get
			{
				return this._BwXh;
			}
			set
			{
				if ((this._BwXh != value))
				{
					this.SendPropertyChanging();
					this._BwXh = value;
					this.SendPropertyChanged("BwXh");
				}
			}
		}
		
		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_资源", DbType="Int")]
		public System.Nullable<int> 资源
		{
			get
			{
				return this._资源;
			}
			set
			{
				if ((this._资源 != value))
				{
					this.SendPropertyChanging();
					this._资源 = value;
					this.SendPropertyChanged("资源");
				}
			}
		}
		
		public event PropertyChangingEventHandler PropertyChanging;
		
		public event PropertyChangedEventHandler PropertyChanged;
		
		protected virtual void SendPropertyChanging()
		{
			if ((this.PropertyChanging != null))
			{
				this.PropertyChanging(this, emptyChangingEventArgs);
			}
		}
		
		protected virtual void SendPropertyChanged(String propertyName)
		{
			if ((this.PropertyChanged != null))
			{
				this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
			}
		}
	}
}
#pragma warning restore 1591
