namespace Emp.Models
{
	using System.Data.Linq;
	using System.Data.Linq.Mapping;
	using System.Data;
	using System.Linq.Expressions;
	using System.ComponentModel;
	using System;

	[global::System.Data.Linq.Mapping.TableAttribute(Name="dbo.收料单")]
	public class 收料单 : INotifyPropertyChanging, INotifyPropertyChanged
	{
		private string _类别;
		
		private short _zi;
		
		private System.Nullable<int> _工程ID;
		
		private System.Nullable<int> _供方ID;
		
		private System.Nullable<int> _合同ID;
		
		private System.Nullable<int> _计划ID;
		
		private int _ID;
		
		private string _编号;
		
		private System.DateTime _日期;
		
		private System.Nullable<decimal> _总金额;
		
		private string _分子简称;
		
		private string _调拨单位;
		
		private string _付款方式;
		
		private string _备注;
		
		private System.Nullable<decimal> _市内运费;
		
		private System.Nullable<decimal> _管理费;
		
		private string _提料地点;
		
		private System.Nullable<bool> _直出;
		
		private System.Nullable<bool> _验证;
		
		private System.Nullable<bool> _退;
		
		private string _计划编号;
		
		private System.Nullable<int> _发票ID;
		
		private string _合同编号;
		
		private System.Nullable<decimal> _税率;
		
		private string _供方名称;
		
		private System.Nullable<int> _bi;
		
		private string _部位ID;
		
		private string _部位名称;
		
		private string _工程编号;
		
		private string _发票编号;
		
		private System.Nullable<int> _结审单ID;
		
		private string _结审单号;
		
		private System.Nullable<bool> _选中;
		
		private System.Nullable<System.DateTime> _签批日期;
		
		private System.Nullable<bool> _待签;
		
		private string _待签岗位;
		
		private string _部项全称;
		
		private string _经办人;
		
		private string _部门;
		
		private short _gz;
		
		private string _运输单号;
		
		private System.Nullable<int> _运输ID;
		
		private System.Nullable<int> _凭证ID;
		
		private string _凭证编号;
		
		private System.Nullable<decimal> _金额;
		
		private System.Nullable<decimal> _税额;
		
		private System.Nullable<bool> _显示;
		
		private System.Nullable<bool> _发出;
		
		private System.Nullable<int> _结审ID;
		
		private System.Nullable<System.DateTime> _送货日期;
		
		private System.Nullable<bool> _生效;
		
		private string _工程名称;
		
		private System.Nullable<bool> _出净;
		
		private System.Nullable<int> _调出单ID;
		
		private string _调出单号;
		
		private System.Nullable<byte> _LbXh;
		
		private System.Nullable<int> _资源;

		public 收料单()
		{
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

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_计划ID", DbType="Int")]
		public System.Nullable<int> 计划ID
		{
			get
			{
				return this._计划ID;
			}
			set
			{
				if ((this._计划ID != value))
				{
					this.SendPropertyChanging();
					this._计划ID = value;
					this.SendPropertyChanged("计划ID");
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

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_调拨单位", DbType="NVarChar(30)")]
		public string 调拨单位
		{
			get
			{
				return this._调拨单位;
			}
			set
			{
				if ((this._调拨单位 != value))
				{
					this.SendPropertyChanging();
					this._调拨单位 = value;
					this.SendPropertyChanged("调拨单位");
				}
			}
		}

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_付款方式", DbType="NVarChar(10)")]
		public string 付款方式
		{
			get
			{
				return this._付款方式;
			}
			set
			{
				if ((this._付款方式 != value))
				{
					this.SendPropertyChanging();
					this._付款方式 = value;
					this.SendPropertyChanged("付款方式");
				}
			}
		}

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_备注", DbType="NVarChar(64)")]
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

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_市内运费", DbType="Money")]
		public System.Nullable<decimal> 市内运费
		{
			get
			{
				return this._市内运费;
			}
			set
			{
				if ((this._市内运费 != value))
				{
					this.SendPropertyChanging();
					this._市内运费 = value;
					this.SendPropertyChanged("市内运费");
				}
			}
		}

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_管理费", DbType="Money")]
		public System.Nullable<decimal> 管理费
		{
			get
			{
				return this._管理费;
			}
			set
			{
				if ((this._管理费 != value))
				{
					this.SendPropertyChanging();
					this._管理费 = value;
					this.SendPropertyChanged("管理费");
				}
			}
		}

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_提料地点", DbType="NVarChar(10)")]
		public string 提料地点
		{
			get
			{
				return this._提料地点;
			}
			set
			{
				if ((this._提料地点 != value))
				{
					this.SendPropertyChanging();
					this._提料地点 = value;
					this.SendPropertyChanged("提料地点");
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

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_验证", DbType="Bit")]
		public System.Nullable<bool> 验证
		{
			get
			{
				return this._验证;
			}
			set
			{
				if ((this._验证 != value))
				{
					this.SendPropertyChanging();
					this._验证 = value;
					this.SendPropertyChanged("验证");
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

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_计划编号", DbType="VarChar(10)")]
		public string 计划编号
		{
			get
			{
				return this._计划编号;
			}
			set
			{
				if ((this._计划编号 != value))
				{
					this.SendPropertyChanging();
					this._计划编号 = value;
					this.SendPropertyChanged("计划编号");
				}
			}
		}

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_发票ID", DbType="Int")]
		public System.Nullable<int> 发票ID
		{
			get
			{
				return this._发票ID;
			}
			set
			{
				if ((this._发票ID != value))
				{
					this.SendPropertyChanging();
					this._发票ID = value;
					this.SendPropertyChanged("发票ID");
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

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_发票编号", DbType="VarChar(10)")]
		public string 发票编号
		{
			get
			{
				return this._发票编号;
			}
			set
			{
				if ((this._发票编号 != value))
				{
					this.SendPropertyChanging();
					this._发票编号 = value;
					this.SendPropertyChanged("发票编号");
				}
			}
		}

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_结审单ID", DbType="Int")]
		public System.Nullable<int> 结审单ID
		{
			get
			{
				return this._结审单ID;
			}
			set
			{
				if ((this._结审单ID != value))
				{
					this.SendPropertyChanging();
					this._结审单ID = value;
					this.SendPropertyChanged("结审单ID");
				}
			}
		}

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_结审单号", DbType="VarChar(10)")]
		public string 结审单号
		{
			get
			{
				return this._结审单号;
			}
			set
			{
				if ((this._结审单号 != value))
				{
					this.SendPropertyChanging();
					this._结审单号 = value;
					this.SendPropertyChanged("结审单号");
				}
			}
		}

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_选中", DbType="Bit")]
		public System.Nullable<bool> 选中
		{
			get
			{
				return this._选中;
			}
			set
			{
				if ((this._选中 != value))
				{
					this.SendPropertyChanging();
					this._选中 = value;
					this.SendPropertyChanged("选中");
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

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_运输单号", DbType="VarChar(10)")]
		public string 运输单号
		{
			get
			{
				return this._运输单号;
			}
			set
			{
				if ((this._运输单号 != value))
				{
					this.SendPropertyChanging();
					this._运输单号 = value;
					this.SendPropertyChanged("运输单号");
				}
			}
		}

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_运输ID", DbType="Int")]
		public System.Nullable<int> 运输ID
		{
			get
			{
				return this._运输ID;
			}
			set
			{
				if ((this._运输ID != value))
				{
					this.SendPropertyChanging();
					this._运输ID = value;
					this.SendPropertyChanged("运输ID");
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

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_结审ID", DbType="Int")]
		public System.Nullable<int> 结审ID
		{
			get
			{
				return this._结审ID;
			}
			set
			{
				if ((this._结审ID != value))
				{
					this.SendPropertyChanging();
					this._结审ID = value;
					this.SendPropertyChanged("结审ID");
				}
			}
		}

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_送货日期", DbType="SmallDateTime")]
		public System.Nullable<System.DateTime> 送货日期
		{
			get
			{
				return this._送货日期;
			}
			set
			{
				if ((this._送货日期 != value))
				{
					this.SendPropertyChanging();
					this._送货日期 = value;
					this.SendPropertyChanged("送货日期");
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

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_出净", DbType="Bit")]
		public System.Nullable<bool> 出净
		{
			get
			{
				return this._出净;
			}
			set
			{
				if ((this._出净 != value))
				{
					this.SendPropertyChanging();
					this._出净 = value;
					this.SendPropertyChanged("出净");
				}
			}
		}

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_调出单ID", DbType="Int")]
		public System.Nullable<int> 调出单ID
		{
			get
			{
				return this._调出单ID;
			}
			set
			{
				if ((this._调出单ID != value))
				{
					this.SendPropertyChanging();
					this._调出单ID = value;
					this.SendPropertyChanged("调出单ID");
				}
			}
		}

		[global::System.Data.Linq.Mapping.ColumnAttribute(Storage="_调出单号", DbType="VarChar(10)")]
		public string 调出单号
		{
			get
			{
				return this._调出单号;
			}
			set
			{
				if ((this._调出单号 != value))
				{
					this.SendPropertyChanging();
					this._调出单号 = value;
					this.SendPropertyChanged("调出单号");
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
        private static PropertyChangingEventArgs emptyChangingEventArgs = new PropertyChangingEventArgs(String.Empty);
	}
}
