namespace soldaro.web.Catalog
{
    using System;
    using soldaro.services;

    /// <summary>
    /// Класс товара замены
    /// </summary>
    public class GoodEnd
    {
        /// <summary>
        /// Конструктор
        /// </summary>
        /// <param name="result">Строка результата запроса</param>
        public GoodEnd(Session.ReaderArgs result)
        {
            ID = (int)result.Values["tvCode"];
            Brand = (string)result.Values["manShot"];
            BrandID = (int)result.Values["tvManufacturer"];
            OEM = (string)result.Values["tvArt"];
            Name = (string)result.Values["tvName"];
            Count = Convert.ToDouble(result.Values["tend"]);
            TotalCount = Convert.ToDouble(result.Values["totEnd"]);
            Price = Convert.ToDouble(result.Values["tvSalePrice"]);
        }

        /// <summary>
        /// Код
        /// </summary>
        public int ID { get; set; }

        /// <summary>
        /// Номер
        /// </summary>
        public string OEM { get; set; }

        /// <summary>
        /// Бренд
        /// </summary>
        public string Brand { get; set; }

        /// <summary>
        /// Код бренда
        /// </summary>
        public int BrandID { get; set; }

        /// <summary>
        /// Наименовании
        /// </summary>
        public string Name { get; set; }

        /// <summary>
        /// Количество свое
        /// </summary>
        public double Count { get; set; }

        /// <summary>
        /// Количество в сетке
        /// </summary>
        public double TotalCount { get; set; }
        
        /// <summary>
        /// Цена
        /// </summary>
        public double Price { get; internal set; }

        public bool Highlight { get; set; } = false;
    }
}
