<%@ Control Language="vb" AutoEventWireup="false" CodeBehind="Slider1.ascx.vb" Inherits="Quadetra.Portal.Slider1" %>
<div class="slider">
    <div class="slide">ثبت کارکرد ماهانه پرسنل شعب</div>
    <div class="slide">محاسبه حقوق و چاپ فیش حقوقی</div>
    <div class="slide">مدیریت کاربران شعب</div>
</div>
